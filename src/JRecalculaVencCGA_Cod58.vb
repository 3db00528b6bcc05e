' Shows one month's CGA salary lines in a grid, lets the user tick which to recalculate, sends the
' ticked lines to a service in a background task, and exports the grid to Excel. PopulateForm must
' run first: it stores year, month, school and user context, then fills the grid. Each grid row
' keeps its DTO in Tag, so saving reads the ticked rows back into a second list. RecalculaCGA
' works on that list; AposRecalculo then reports any error and rebuilds the grid from the reduced
' source list.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Public Class JRecalculaVencCGA_Cod58
    Inherits InovarMais.Core.Web.FormBase
    Private sAux As New AuxiliosServiceNew
    Private _AnoV As Integer
    Private _MesV As Integer
    Private _IDEscola As Integer
    ''' <summary>
    ''' PopulateForm assigns the caller's list reference, so lines removed here after saving are
    ''' also gone from the caller's list.
    ''' </summary>
    Private _LdtoVencimentos As New List(Of DTOLinhaFicheiroCGA)
    ''' <summary>
    ''' Filled by btnGravar_Click on the UI side, then read by RecalculaCGA in the background task.
    ''' </summary>
    Private _LdtoVencimentosParaGravar As New List(Of DTOLinhaFicheiroCGA)
    Private _UtilizadorLOG As String = ""
    Private _TratarDiasHorarioIncompleto As Boolean = False
    ''' <summary>
    ''' While True, chkTodos_CheckedChanged does nothing. It starts True, so the handler is inert
    ''' until the first grid fill ends.
    ''' </summary>
    Private Inicio As Boolean = True
    ''' <summary>
    ''' Carries exception text from the background task to AposRecalculo, which runs after it
    ''' finishes.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""

    Public Sub PopulateForm(Ano As Integer, Mes As Integer, LdtoVencimentos As List(Of DTOLinhaFicheiroCGA))
        _AnoV = Ano
        _MesV = Mes
        _IDEscola = UserHelper.IDDaEscola
        _UtilizadorLOG = UserHelper.LogUtilizadorIP
        _LdtoVencimentos = LdtoVencimentos
        ' Read once here and passed unchanged to the service on every save.
        _TratarDiasHorarioIncompleto = UserHelper.TratarNumDiasSSHorIncompletos
        PreencheGrid()
    End Sub

    Private Sub PreencheGrid()
        Cursor = Cursors.WaitCursor
        Inicio = True

        ' Clearing first lets AposRecalculo refill the grid from scratch with only the lines still
        ' left in _LdtoVencimentos.
        DGAbonos.Clear()
        Dim DifRemuneracao As Double = 0
        Dim DifQuota As Double = 0
        Dim DifEntidade As Double = 0

        ' Rows are ordered by beneficiary name. Each line adds its final minus 111 value to the
        ' totals, e.g. Remuneracao_Final 1000 and Remuneracao_111 950 add 50 to DifRemuneracao.
        For Each LinhaV As DTOLinhaFicheiroCGA In _LdtoVencimentos.OrderBy(Function(x) x.Nome_Beneficiario)

            ' The trailing False fills the processing checkbox, so every row starts unticked after
            ' each fill.
            DGAbonos.Rows.Add(LinhaV.Numero_Processo, LinhaV.Nome_Beneficiario, LinhaV.Fonte_Financiamento, LinhaV._Remuneracao123, FormatarTexto2CasaDecimais(LinhaV.Remuneracao_111), FormatarTexto2CasaDecimais(LinhaV.Quota_111), FormatarTexto2CasaDecimais(LinhaV.Contribuicao_111), LinhaV.Numero_Dias, FormatarTexto2CasaDecimais(LinhaV.Remuneracao_Final), FormatarTexto2CasaDecimais(LinhaV.Quota_Final), FormatarTexto2CasaDecimais(LinhaV.Contribuicao_Final), False)
            DGAbonos.LastRow().Tag = LinhaV
            DifRemuneracao += LinhaV.Remuneracao_Final - LinhaV.Remuneracao_111
            DifQuota += LinhaV.Quota_Final - LinhaV.Quota_111
            DifEntidade += LinhaV.Contribuicao_Final - LinhaV.Contribuicao_111
        Next

        Inicio = False

        ' Totals are rounded to two places before formatting. With no lines they stay 0.
        lbDifRemun.Text = FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(DifRemuneracao, 2))
        lbDifQuota.Text = FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(DifQuota, 2))
        lbDifEntidade.Text = FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(DifEntidade, 2))

        Cursor = Cursors.Default
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If Inicio Then Exit Sub

        ' Sets every row to the header checkbox state, overwriting any ticks made by hand.
        For Each dr As DataGridViewRow In DGAbonos.Rows
            dr.Cells(Me.dgtchkProcessar.Name).Value = chkTodos.Checked
        Next
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        If DGAbonos.Rows.Count = 0 Then Exit Sub

        _LdtoVencimentosParaGravar.Clear()
        For Each dr As DataGridViewRow In DGAbonos.Rows
            ' Only ticked rows are kept; the DTO comes from the row Tag set in PreencheGrid.
            If CBool(dr.Cells(Me.dgtchkProcessar.Name).Value) Then
                Dim LinhaV = CType(dr.Tag, DTOLinhaFicheiroCGA)
                _LdtoVencimentosParaGravar.Add(LinhaV)
                ' The lines leave _LdtoVencimentos only after they are saved.
            End If
        Next
        If _LdtoVencimentosParaGravar.Count = 0 Then
            Utils.MostraMessageBox("Validação", "Não indicou nenhum vencimento a Processar")
            Exit Sub
        End If
        Dim yesornomessage As New MyYesOrNoMessageBox With {.TituloMensagem = "Atualizar CGA", .ConteudoMensagem = "Atualizar e Gravar vencimentos assinalados ?"}
        ' Ok runs only when the user confirms; otherwise the selected list is left filled but
        ' unused.
        AddHandler yesornomessage.BotaoSimClicked, AddressOf Ok
        yesornomessage.ShowDialog()
    End Sub

    Private Sub Ok()
        ' RecalculaCGA runs as the async task and AposRecalculo is the callback that follows it.
        StartAsyncTask(AddressOf RecalculaCGA,
                      AddressOf AposRecalculo, 6000, "", Nothing)
    End Sub

    Private Sub AposRecalculo()
        If _ErroBarraProgresso <> "" Then
            Utils.MostraMessageBox("Atualizar CGA", _ErroBarraProgresso)
        End If
        PreencheGrid()
    End Sub

    Private Sub RecalculaCGA()
        ' Reset so that an error from an earlier run is not reported again.
        _ErroBarraProgresso = ""
        Try
            Dim MesString As String = String.Concat("Auxilio Recalculo CGA_58  ", UCase(DaNomeMes(_MesV, False)), " ", CStr(_AnoV))
            ' If this call throws, the removal loop is skipped, so no line leaves the grid.
            sAux.UpdateVencimentosCGA_Cod58_Decimais(_LdtoVencimentosParaGravar, _AnoV, _MesV, _UtilizadorLOG, chkOpcaoRecalcular.Checked, _TratarDiasHorarioIncompleto, Nothing)
            For Each LinhaV As DTOLinhaFicheiroCGA In _LdtoVencimentosParaGravar
                _LdtoVencimentos.Remove(LinhaV)  ' Se nao assinalar não é recalculaod
            Next
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Runs on success and on failure alike, so the completion callback is always reached.
            SetAsyncTaskAsFinished()
        End Try
    End Sub

    Private Sub CmdExcel_Click(sender As Object, e As EventArgs) Handles CmdExcel.Click
        If DGAbonos.Rows.Count = 0 Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Dim dtRelatorio As DataTable = New DataTable

        '' Add columns
        dtRelatorio.Columns.Add("Processo", GetType(Integer))
        dtRelatorio.Columns.Add("Nome", GetType(String))
        dtRelatorio.Columns.Add("FF", GetType(Integer))
        dtRelatorio.Columns.Add("Dias (58)", GetType(Double))
        dtRelatorio.Columns.Add("Remun (01) Atual", GetType(Double))
        dtRelatorio.Columns.Add("Quota (01) Atual", GetType(Double))
        dtRelatorio.Columns.Add("Entidade (01) Atual", GetType(Double))

        dtRelatorio.Columns.Add("Dias (01) Recalculado", GetType(Double))
        dtRelatorio.Columns.Add("Remun (01) Recalculado", GetType(Double))
        dtRelatorio.Columns.Add("Quota (01) Recalculado", GetType(Double))
        dtRelatorio.Columns.Add("Entidade (01) Recalculado", GetType(Double))

        dtRelatorio.AcceptChanges()

        For Each dgRow As DataGridViewRow In Me.DGAbonos.Rows
            ' Values come from the grid cells as displayed, in the grid's name order, not from the
            ' DTOs.
            dtRelatorio.Rows.Add(dgRow.Cells(Me.dgtProcesso.Name).Value, dgRow.Cells(Me.dgtNome.Name).Value,
                                 dgRow.Cells(Me.dgtFF.Name).Value,
                                 dgRow.Cells(Me.dgtDias.Name).Value,
                                 dgRow.Cells(Me.dgtRemunAtual.Name).Value,
                                 dgRow.Cells(Me.dgtQuotaAtual.Name).Value,
                                 dgRow.Cells(Me.dgtEntidadeAtual.Name).Value,
                                 dgRow.Cells(Me.dgtDias01Recalc.Name).Value,
                                 dgRow.Cells(Me.dgtRemunRecalculado.Name).Value,
                                 dgRow.Cells(Me.dgtQuotaRecalculado.Name).Value,
                                 dgRow.Cells(Me.dgtEntidadeRecalculado.Name).Value)
        Next


        ' The grid contents are sent to the user as a download named Recalculo.xls.
        SendFile(dtRelatorio.ExportToNewByteArrayExcel(), "Recalculo.xls", InovarMais.Core.[Shared].DownloadContentType.Excel)

        Me.Cursor = Cursors.Default
    End Sub

End Class
