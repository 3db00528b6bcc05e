' Shows, per person, the January to March difference between current and recalculated values, lets
' the user tick rows to save through AuxiliosServiceNew, and exports the listed rows to a
' spreadsheet. PopulateForm must run first: it stores year, effect month and the DTO list, then
' PreencheGrid fills DGAbonos and tags each row with its DTO. btnGravar_Click gathers the DTOs of
' ticked rows, asks for confirmation, and Ok starts a progress bar whose task RecalculaIRS saves
' them. TerminouGravacao then shows any error text kept in _ErroBarraProgresso and refills the
' grid.
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal

Public Class JRecalculaVencimentos
    Inherits InovarMais.Core.Web.FormBase

    Private sAux As New AuxiliosServiceNew
    Private _AnoV As Integer
    Private _IDEscola As Integer

    ''' <summary>
    ''' Holds the caller's list itself, not a copy, so the removals in RecalculaIRS also shrink the
    ''' list the caller passed in.
    ''' </summary>
    Private _LdtoVencimentos As New List(Of DTORecalculoVencimento)
    ''' <summary>
    ''' Rebuilt from the ticked rows on every save click and read by RecalculaIRS; its items are the
    ''' same instances as in _LdtoVencimentos, which lets Remove find them.
    ''' </summary>
    Private _LVencimentosCorrigir As New List(Of DTORecalculoVencimento)
    Private _UtilizadorLOG As String = ""

    ''' <summary>
    ''' While True, chkTodos_CheckedChanged does nothing; PreencheGrid sets it around the refill.
    ''' </summary>
    Private Inicio As Boolean = True
    Private _MesEfeito As Integer = 0
    ''' <summary>
    ''' Zero means every entry is listed; any other value limits the grid to entries whose three
    ''' differences all lie within plus or minus this value.
    ''' </summary>
    Private _ValorAteOndeConsiderar As Double = 0
    ''' <summary>
    ''' Written by AbreProgress when starting the task throws, cleared at the start of RecalculaIRS,
    ''' and read by TerminouGravacao.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    Private PBar As TaskBarEx.FrmProgressBar

    ''' <summary>
    ''' Entry point of the form; everything else reads the fields set here, so it must be called
    ''' before the form is used.
    ''' </summary>
    Public Sub PopulateForm(Ano As Integer, MesEfeito As Integer, LdtoVencimentos As List(Of DTORecalculoVencimento), Titulo As String)

        _AnoV = Ano
        _IDEscola = UserHelper.IDDaEscola
        _UtilizadorLOG = UserHelper.LogUtilizadorIP
        _LdtoVencimentos = LdtoVencimentos
        _MesEfeito = MesEfeito
        ' For other years the threshold stays at zero, so no row is filtered out.
        If Ano = 2021 Then
            _ValorAteOndeConsiderar = 15
        End If

        Me.lbTitulo.Text = Titulo
        PreencheGrid()

        'Se já passou o dia 23, só para Inovar pode alterar
        If UserHelper.TipoUtilizadorProgramaInovar = False Then
            ' With MesEfeito 3, a user who is not of the Inovar type loses the save button and
            ' tick column from the 24th of that month of Ano onwards.
            If Date.Now.Date > New Date(Ano, MesEfeito, 23).Date Then
                Me.btnGravar.Visible = False
                Me.chkTodos.Visible = False
                Me.dgtchkProcessar.Visible = False
            End If
        End If

        ' Months after the effect month are hidden: month 2 hides February and March columns,
        ' month 3 hides only March; chkTodos is moved to sit over the tick column.
        Select Case MesEfeito
            Case 2
                lbFevereiro.Visible = False
                dgtDifFevereiro.Visible = False
                lbMarco.Visible = False
                dgtDifMarco.Visible = False
                Me.chkTodos.Left = 573
            Case 3
                lbMarco.Visible = False
                dgtDifMarco.Visible = False
                Me.chkTodos.Left = 623
        End Select


    End Sub

    ''' <summary>
    ''' Rebuilds DGAbonos from _LdtoVencimentos sorted by name; called after PopulateForm and again
    ''' after each save.
    ''' </summary>
    Private Sub PreencheGrid()

        Cursor = Cursors.WaitCursor
        Inicio = True

        DGAbonos.Clear

        For Each dtoLinhaVenc In _LdtoVencimentos.OrderBy(Function(x) x._Nome).ToList


            Dim ValorDifJaneiro As Double = 0
            Dim ValorDifFevereiro As Double = 0
            Dim ValorDifMarco As Double = 0

            ' A month missing from _ListaMeses counts as a difference of 0, which always passes
            ' the threshold test.
            Dim DifJaneiro = (From x In dtoLinhaVenc._ListaMeses Where x._NumeroMes = 1).FirstOrDefault
            If DifJaneiro IsNot Nothing Then
                ValorDifJaneiro = DifJaneiro._ValorDiferenca
            End If
            Dim DifFevereiro = (From x In dtoLinhaVenc._ListaMeses Where x._NumeroMes = 2).FirstOrDefault
            If DifFevereiro IsNot Nothing Then
                ValorDifFevereiro = DifFevereiro._ValorDiferenca
            End If

            Dim DifMarco = (From x In dtoLinhaVenc._ListaMeses Where x._NumeroMes = 3).FirstOrDefault
            If DifMarco IsNot Nothing Then
                ValorDifMarco = DifMarco._ValorDiferenca
            End If

            Dim Mostrar As Boolean = False

            If _ValorAteOndeConsiderar = 0 Then
                Mostrar = True
            Else
                ' Example with threshold 15: differences 10, -15 and 0 are listed, but a January
                ' difference of 16 or -16 leaves the entry out of the grid, the save and the
                ' export.
                If ValorDifJaneiro <= _ValorAteOndeConsiderar AndAlso ValorDifJaneiro >= -1 * _ValorAteOndeConsiderar Then
                    If ValorDifFevereiro <= _ValorAteOndeConsiderar AndAlso ValorDifFevereiro >= -1 * _ValorAteOndeConsiderar Then
                        If ValorDifMarco <= _ValorAteOndeConsiderar AndAlso ValorDifMarco >= -1 * _ValorAteOndeConsiderar Then
                            Mostrar = True
                        End If
                    End If
                End If
            End If

            If Mostrar = True Then
                ' The last value is the initial state of the tick column, so rows start unticked.
                DGAbonos.Rows.Add({dtoLinhaVenc._Processo, dtoLinhaVenc._Nome, dtoLinhaVenc._Docente,
                               Utils.FormatarTexto2CasaDecimais(ValorDifJaneiro), Utils.FormatarTexto2CasaDecimais(ValorDifFevereiro), Utils.FormatarTexto2CasaDecimais(ValorDifMarco), False})

                Dim linha = DGAbonos.LastRow

                'colocar como Readonly se for o caso
                If dtoLinhaVenc._FKVencimentoParaCorrigir = 0 Then
                    linha.DefaultCellStyle.ForeColor = Color.Red
                    linha.Cells(dgtchkProcessar.Name).ReadOnly = True

                    linha.Cells(dgtchkProcessar.Name).ToolTipText = "O vencimento de " & Utils.DaNomeMes(_MesEfeito, False) & " ainda não está processado (não será possivel corrigir)"
                Else
                    'se a diferença for negativa ou nula nesse mes, pinta de amarelo
                    If ValorDifJaneiro <= 0 OrElse (_MesEfeito <> 2 AndAlso ValorDifFevereiro <= 0) OrElse (_MesEfeito <> 2 AndAlso _MesEfeito <> 3 AndAlso ValorDifMarco <= 0) Then
                        linha.DefaultCellStyle.BackColor = Color.Yellow
                        linha.Cells(dgtchkProcessar.Name).ToolTipText = "Vencimentos com diferenças nulas ou negativas não serão considerados"
                    End If
                End If


                ' The tag is how btnGravar_Click and CmdExcel_Click get back from a grid row to
                ' its DTO.
                linha.Tag = dtoLinhaVenc

            End If

        Next

        Inicio = False
        Cursor = Cursors.Default
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTodos.CheckedChanged
        If Inicio = False Then
            ' Sets every row, including the read-only red ones, because the value is assigned in
            ' code.
            For Each rowLinha As DataGridViewRow In DGAbonos.Rows
                rowLinha.Cells(dgtchkProcessar.Name).Value = chkTodos.Checked
            Next
        End If
    End Sub

    Private Sub btnGravar_Click(sender As System.Object, e As System.EventArgs) Handles btnGravar.Click
        ' Rows hidden by the threshold filter are not in DGAbonos, so they can never be saved from
        ' here.
        If DGAbonos.Rows.Count = 0 Then Exit Sub

        _LVencimentosCorrigir.Clear
        For Each dgLinha As DataGridViewRow In DGAbonos.Rows
            'se a linha esta assinalada
            If CBool(dgLinha.Cells(dgtchkProcessar.Name).Value) Then
                Dim dtoVenc = CType(dgLinha.Tag, DTORecalculoVencimento)
                _LVencimentosCorrigir.Add(dtoVenc)
            End If
        Next

        If _LVencimentosCorrigir.Count = 0 Then
            Utils.MostraMessageBox("Validação", "Não indicou nenhum vencimento a Processar")
            Exit Sub
        End If

        Dim frm = New MyYesOrNoMessageBox With {.TituloMensagem = "DL 10/2021", .ConteudoMensagem = "Atualizar e Gravar vencimentos assinalados ?"}
        ' Saving starts only from the Yes button; closing the dialog otherwise leaves
        ' _LVencimentosCorrigir filled but unused.
        AddHandler frm.BotaoSimClicked, AddressOf Ok
        frm.ShowDialog
    End Sub

    Private Sub Ok()
        AbreProgress
    End Sub


    Private Sub AbreProgress()
        _ErroBarraProgresso = ""
        ' The progress bar is keyed by the user log string passed to PopulateForm.
        PBar = New TaskBarEx.FrmProgressBar("RECAL_VENCIMENTOS_SAVE_" + _UtilizadorLOG, True)

        PBar.SetTitle("DL 10/2021 - Gravar valores")
        ' The finish callback is registered before the task runs so TerminouGravacao can report
        ' errors and refill the grid afterwards.
        PBar.Terminou(New System.Action(AddressOf TerminouGravacao))
        Try
            PBar.RunTask(New System.Action(AddressOf RecalculaIRS))
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Runs as the progress-bar task; the service receives the ticked DTOs together with year,
    ''' effect month and user log, and reports progress through ProgressLog.
    ''' </summary>
    Private Sub RecalculaIRS()

        _ErroBarraProgresso = ""
        Dim ProgressLog As New InovarMais.Core.Shared.ProgressReporter
        ' The reporter forwards progress and range to the bar so the service need not know about
        ' it.
        ProgressLog.OnReportProgress = Sub(x, y, z) PBar.ReportProgress(x, y, z)
        ProgressLog.OnSetMinMax = Sub(x, y) PBar.SetMinMaxProgressBar(x, y)


        sAux.UpdateVencimentos_DL10B2020(_LVencimentosCorrigir, _AnoV, _MesEfeito, _UtilizadorLOG, ProgressLog)
        For Each dtoVenc In _LVencimentosCorrigir
            ' Removal happens only after the service call returns, so if it throws the list keeps
            ' every entry and the refill shows them all again.
            _LdtoVencimentos.Remove(dtoVenc)  'remove os que foram assinalados - no fim, os que ficaram na LdtoVencimentos são os que não foram selecionados
        Next

    End Sub

    Private Sub TerminouGravacao()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        End If
        ' Refilling from the reduced list leaves only entries that were not saved.
        PreencheGrid
    End Sub

    Private Sub CmdExcel_Click(sender As System.Object, e As System.EventArgs) Handles CmdExcel.Click
        If DGAbonos.Rows.Count = 0 Then Exit Sub

        Cursor = Cursors.WaitCursor

        ' All nine month columns are added first so each row can be added in one fixed order; the
        ' months after the effect month are removed afterwards.
        Dim DGAbonosExcel = New System.Data.DataTable
        DGAbonosExcel.Columns.Add("Processo", GetType(Integer))
        DGAbonosExcel.Columns.Add("Nome", GetType(String))
        DGAbonosExcel.Columns.Add("Docente", GetType(String))

        DGAbonosExcel.Columns.Add("Venc Janeiro Atual", GetType(Double))
        DGAbonosExcel.Columns.Add("Venc Janeiro Recalculado", GetType(Double))
        DGAbonosExcel.Columns.Add("Venc Janeiro Diferença", GetType(Double))

        DGAbonosExcel.Columns.Add("Venc Fevereiro Atual", GetType(Double))
        DGAbonosExcel.Columns.Add("Venc Fevereiro Recalculado", GetType(Double))
        DGAbonosExcel.Columns.Add("Venc Fevereiro Diferença", GetType(Double))

        DGAbonosExcel.Columns.Add("Venc Março Atual", GetType(Double))
        DGAbonosExcel.Columns.Add("Venc Março Recalculado", GetType(Double))
        DGAbonosExcel.Columns.Add("Venc Março Diferença", GetType(Double))

        DGAbonosExcel.AcceptChanges

        ' Rows come from the grid, so the export holds exactly the entries listed on screen.
        For Each dgLinha As DataGridViewRow In DGAbonos.Rows

            Dim dtoVenc = CType(dgLinha.Tag, DTORecalculoVencimento)

            Dim VAtualJaneiro = 0R
            Dim VRecalculadoJaneiro = 0R
            Dim VDifJaneiro = 0R
            Dim VAtualFevereiro = 0R
            Dim VRecalculadoFevereiro = 0R
            Dim VDifFevereiro = 0R
            Dim VAtualMarco = 0R
            Dim VRecalculadoMarco = 0R
            Dim VDifMarco = 0R

            Dim mes = (From x In dtoVenc._ListaMeses Where x._NumeroMes = 1).FirstOrDefault
            If mes IsNot Nothing Then
                VAtualJaneiro = mes._ValorAtual
                VRecalculadoJaneiro = mes._ValorRecalculado
                VDifJaneiro = mes._ValorDiferenca
            End If

            mes = (From x In dtoVenc._ListaMeses Where x._NumeroMes = 2).FirstOrDefault
            If mes IsNot Nothing Then
                VAtualFevereiro = mes._ValorAtual
                VRecalculadoFevereiro = mes._ValorRecalculado
                VDifFevereiro = mes._ValorDiferenca
            End If

            mes = (From x In dtoVenc._ListaMeses Where x._NumeroMes = 3).FirstOrDefault
            If mes IsNot Nothing Then
                VAtualMarco = mes._ValorAtual
                VRecalculadoMarco = mes._ValorRecalculado
                VDifMarco = mes._ValorDiferenca
            End If

            ' Unlike the grid, these are raw Double values, and current and recalculated values
            ' are included alongside the difference.
            DGAbonosExcel.Rows.Add({dtoVenc._Processo, dtoVenc._Nome, dtoVenc._Docente, VAtualJaneiro, VRecalculadoJaneiro, VDifJaneiro, VAtualFevereiro, VRecalculadoFevereiro, VDifFevereiro, VAtualMarco, VRecalculadoMarco, VDifMarco})

        Next



        ' Mirrors the column hiding in PopulateForm so the file matches what the grid shows.
        Select Case _MesEfeito
            Case 2
                DGAbonosExcel.Columns.Remove("Venc Fevereiro Atual")
                DGAbonosExcel.Columns.Remove("Venc Fevereiro Recalculado")
                DGAbonosExcel.Columns.Remove("Venc Fevereiro Diferença")
                DGAbonosExcel.Columns.Remove("Venc Março Atual")
                DGAbonosExcel.Columns.Remove("Venc Março Recalculado")
                DGAbonosExcel.Columns.Remove("Venc Março Diferença")
            Case 3
                DGAbonosExcel.Columns.Remove("Venc Março Atual")
                DGAbonosExcel.Columns.Remove("Venc Março Recalculado")
                DGAbonosExcel.Columns.Remove("Venc Março Diferença")
        End Select

        Dim excelByteArray = DGAbonosExcel.ExportToNewByteArrayExcel

        SendFile(excelByteArray, "AlteracoesSalariais_DL102021.xls", InovarMais.Core.Shared.DownloadContentType.Excel)

        Cursor = Cursors.Default

    End Sub

End Class
