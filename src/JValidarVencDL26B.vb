' Lists salary recalculation records in a grid, lets the user tick the ones to correct, and after
' a Yes confirmation saves them through a service call run behind a progress bar. PopulateForm
' must be called first: it stores the year, month, user log and record list, then fills the grid.
' Each grid row keeps its record in Tag, which the save, the Excel export and the double-click
' detail all read back. After a save, the corrected records are removed from the shared list, and
' TerminouGravacao shows any error text and rebuilds the grid.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal


Public Class JValidarVencDL26B
    Inherits FormBase

    ''' <summary>
    ''' Service object whose update call performs the save in RecalculaVenc; it is created once per
    ''' form.
    ''' </summary>
    Dim sAux As New InovarServices.Pessoal.AuxiliosServiceNew
    Private _AnoV As Integer = 0
    ''' <summary>
    ''' Effect month, used in the deadline check and in the tooltip of rows that cannot be
    ''' corrected.
    ''' </summary>
    Private _MesV As Integer = 0

    Private _IDEscola As Integer
    ''' <summary>
    ''' Source list shown in the grid; RecalculaVenc removes saved entries from it before the grid
    ''' is rebuilt.
    ''' </summary>
    Private _LdtoVencimentos As New List(Of DTORecalculoVencimento)()
    ''' <summary>
    ''' Rebuilt from the ticked rows on each save click and handed to the service.
    ''' </summary>
    Private _LVencimentosCorrigir As New List(Of DTORecalculoVencimento)()
    Private _UtilizadorLOG As String = ""
    ''' <summary>
    ''' True while PreencheGrid runs, so the select-all handler ignores changes made during filling.
    ''' </summary>
    Private Inicio As Boolean = True
    ''' <summary>
    ''' Cleared before each run and shown by TerminouGravacao only when it holds non-blank text.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    Private PBar As TaskBarEx.FrmProgressBar
    ''' <summary>
    ''' Chooses the branch in RecalculaVenc; any value without a matching Case saves nothing.
    ''' </summary>
    Dim _TipoCorrecao As String = ""

    Public Sub PopulateForm(Ano As Integer, MesEfeito As Integer, LdtoVencimentos As List(Of DTORecalculoVencimento), Titulo As String, TipoCorrecao As String)

        _AnoV = Ano
        _MesV = MesEfeito
        _IDEscola = UserHelper.IDDaEscola
        _UtilizadorLOG = UserHelper.LogUtilizadorIP

        _LdtoVencimentos = LdtoVencimentos
        _TipoCorrecao = TipoCorrecao

        lbTitulo.Text = Titulo

        PreencheGrid()

        ' For users who are not of that type, the save controls are hidden from day 24 of the
        ' effect month onward, so only viewing and export remain.
        If UserHelper.TipoUtilizadorProgramaInovar = False Then
            If Date.Now.Date > New Date(Ano, _MesV, 23).Date Then
                btnGravar.Visible = False
                chkTodos.Visible = False
                dgtchkProcessar.Visible = False
            End If
        End If

    End Sub

    Private Sub PreencheGrid()

        Cursor = Cursors.WaitCursor

        Inicio = True
        DGAbonos.Clear()

        ' Rows are added in name order, which differs from the list order, so later code reads
        ' each record through the row Tag rather than by index.
        For Each V As DTORecalculoVencimento In (From x In _LdtoVencimentos Order By x._Nome).ToList()

            Dim ValorTotal As Double = 0
            For Each Q As DTORecalculoVencimento_Mes In V._ListaMeses
                ValorTotal = ValorTotal + Q._ValorDiferenca
            Next

            Dim textoVal As String = FormatarTexto2CasaDecimais(ValorTotal)
            ' Only an exact zero total gets the suffix; any non-zero sum is shown as formatted.
            If ValorTotal = 0 Then
                textoVal = textoVal & " (Cênt.)"
            End If

            DGAbonos.Rows.Add(V._Processo, V._Nome, V._Docente, textoVal, False)
            Dim _Row As DataGridViewRow = DGAbonos.LastRow
            ' A record with no salary reference to correct is shown in red, and its checkbox is
            ' made read-only, so select-all skips it.
            If V._FKVencimentoParaCorrigir = 0 Then
                _Row.DefaultCellStyle.ForeColor = Color.Red
                _Row.Cells(dgtchkProcessar.Name).ReadOnly = True
                _Row.Cells(dgtchkProcessar.Name).ToolTipText = "O vencimento de " & DaNomeMes(_MesV, False) & " ainda não está processado (não será possivel corrigir)"
            End If
            _Row.Tag = V

        Next

        Inicio = False

        Cursor = Cursors.Default

    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If Inicio = False Then
            For Each R As DataGridViewRow In DGAbonos.Rows
                ' Read-only rows are left unticked, which keeps uncorrectable records out of the
                ' save.
                If R.Cells(dgtchkProcessar.Name).ReadOnly = False Then
                    R.Cells(dgtchkProcessar.Name).Value = chkTodos.Checked
                End If
            Next
        End If
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click

        If DGAbonos.Rows.Count = 0 Then
            Exit Sub
        End If

        '---- OBTENHO AS REFERENCIAS DOS VENCIMENTOS A CORRIGIR
        _LVencimentosCorrigir.Clear()
        For Each r As DataGridViewRow In DGAbonos.Rows
            ' Every row is added with False in this cell, so CBool always receives a Boolean.
            If CBool(r.Cells(dgtchkProcessar.Name).Value) = True Then
                Dim Vencimento As DTORecalculoVencimento = CType(r.Tag, DTORecalculoVencimento)
                _LVencimentosCorrigir.Add(Vencimento)
            End If
        Next

        If _LVencimentosCorrigir.Count = 0 Then
            MostraMessageBox("Validação", "Não indicou nenhum vencimento a Processar")
            Exit Sub
        End If
        '---------------------------------------------------

        Dim MYS As MyYesOrNoMessageBox = New MyYesOrNoMessageBox()
        With MYS
            .TituloMensagem = "Recalcular vencimentos"
            .ConteudoMensagem = "Atualizar e Gravar vencimentos assinalados ?"
            ' Ok, and therefore the save, runs only when the user answers Yes.
            AddHandler .BotaoSimClicked, AddressOf Ok
        End With
        MYS.ShowDialog()

    End Sub

    Private Sub Ok()

        AbreProgress()

    End Sub

    Private Sub AbreProgress()

        _ErroBarraProgresso = ""
        ' The key includes the user log string, so different users get different progress keys.
        Dim _KeyBarra As String = "VAL_VENCIMENTOS_DL22B_" & _UtilizadorLOG

        PBar = New TaskBarEx.FrmProgressBar(_KeyBarra, True)
        PBar.SetTitle("Validar Vencimentos - Gravar valores")
        ' The completion callback is registered before the task is started.
        PBar.Terminou(AddressOf TerminouGravacao)
        Try
            ' An exception that escapes RunTask is kept as error text for TerminouGravacao to
            ' show.
            PBar.RunTask(AddressOf RecalculaVenc)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        End Try

    End Sub

    Private Sub RecalculaVenc()

        '--- VARIAVEIS PARA ERROS
        _ErroBarraProgresso = ""

        '--- CRIO UM PROGRESS REPORTER
        '    -------------------------------------------------------------------------------
        Dim Progress As InovarMais.Core.Shared.ProgressReporter = New InovarMais.Core.Shared.ProgressReporter()

        ' These lambdas forward the service's progress reports to the bar.
        Progress.OnReportProgress =
                                Sub(x, y, z)
                                    PBar.ReportProgress(x, y, z)
                                End Sub

        Progress.OnSetMinMax =
                                Sub(x, y)
                                    PBar.SetMinMaxProgressBar(x, y)
                                End Sub

        Select Case _TipoCorrecao

            Case "Val. Dec. Lei 26-B/2023"  '---- DL 26-B/2023
                Dim Aviso As String = "Aux Val Venc - Dec. Lei 26-B/2023"
                ' The year 2023 and month 5 are passed as fixed values here, not the year and
                ' month given to PopulateForm.
                sAux.UpdateVencimentos_ValVencDL22B(_LVencimentosCorrigir, 2023, 5, _UtilizadorLOG, Aviso, True, False, True, True, True, False, True, Progress)
                ' Saved salaries are removed from the source list, so the grid rebuilt by
                ' TerminouGravacao no longer shows them.
                For Each Vencimento As DTORecalculoVencimento In _LVencimentosCorrigir
                    _LdtoVencimentos.Remove(Vencimento)
                Next

        End Select

    End Sub

    Private Sub TerminouGravacao()

        ' Trim makes whitespace-only error text count as no error.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        End If
        PreencheGrid()

    End Sub

    Private Sub CmdExcel_Click(sender As Object, e As EventArgs) Handles CmdExcel.Click

        If DGAbonos.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Yes exports one row per month; No exports one row per person.
        MyMsg.YN("Incluir detalhe dos meses?",
                 Sub() GeraExcel(True), Sub() GeraExcel(False))

    End Sub

    Private Sub GeraExcel(ComMeses As Boolean)

        Cursor = Cursors.WaitCursor

        Dim Tabela As New System.Data.DataTable
        Tabela.Columns.Add("Processo", GetType(Integer))
        Tabela.Columns.Add("Nome", GetType(String))
        Tabela.Columns.Add("Docente", GetType(String))
        Tabela.Columns.Add("Valor Acerto", GetType(Double))
        If ComMeses = True Then
            Tabela.Columns.Add("Mes", GetType(String))
            Tabela.Columns.Add("Valor Acerto (Abonos)", GetType(Double))
        End If
        Tabela.AcceptChanges()

        For Each r As DataGridViewRow In DGAbonos.Rows

            Dim Vencimento As DTORecalculoVencimento = CType(r.Tag, DTORecalculoVencimento)
            Dim Total As Double = 0
            For Each m As DTORecalculoVencimento_Mes In Vencimento._ListaMeses
                Total = Total + m._ValorDiferenca
            Next

            If ComMeses = True Then
                For Each M As DTORecalculoVencimento_Mes In Vencimento._ListaMeses
                    ' In detailed mode, the rounded total is repeated on each month row, and a
                    ' record with an empty month list produces no rows at all.
                    Tabela.Rows.Add(Vencimento._Processo, Vencimento._Nome, Vencimento._Docente, UtilService.Arredonda(Total, 2), M._NomeMes, M._ValorDiferenca)
                Next
            Else
                ' In summary mode, each grid row gives exactly one line, including records whose
                ' checkbox is read-only.
                Tabela.Rows.Add(Vencimento._Processo, Vencimento._Nome, Vencimento._Docente, UtilService.Arredonda(Total, 2))
            End If

        Next

        ' All grid rows are exported, not just the ticked ones.
        MyBase.SendFile(Tabela.ExportToNewByteArrayExcel(), "ValidarVencimento.xls", InovarMais.Core.Shared.DownloadContentType.Excel)

        Cursor = Cursors.Default

    End Sub

    Private Sub DGAbonos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAbonos.CellDoubleClick

        ' A negative RowIndex means the header row, which carries no record.
        If e.RowIndex >= 0 Then

            Dim Vencimento As DTORecalculoVencimento = CType(DGAbonos.Rows(e.RowIndex).Tag, DTORecalculoVencimento)

            Dim Frm As New JEditarRecalculaVencimentosFixo
            ' The detail form receives the record's month list and a caption of the form process »
            ' name.
            Frm.PopulateForm(Vencimento._ListaMeses, Vencimento._Processo & " » " + Vencimento._Nome, False, False)
            Frm.ShowDialog()

        End If

    End Sub

End Class
