' Shows a recalculated CGA allowance for each salary record, lets the user choose which records to
' update, runs the update with a progress bar and can export the grid to Excel. PopulateForm
' stores the period and DTO list and fills the grid. btnGravar_Click collects the keys of the
' ticked rows into _LpksVencimentosParaGravar and asks for confirmation. On yes, Recalcula_CGA
' runs through the progress bar and removes the sent records from _LdtoVencimentos. Terminou then
' either shows the captured error or refills the grid from the reduced list.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports TaskBarEx

Public Class JRecalculaVencCGA
    Inherits InovarMais.Core.Web.FormBase
#Region "Variáveis Globais"
    Private sAux As New InovarServices.Pessoal.AuxiliosServiceNew
    Private _AnoV As Integer
    Private _MesV As Integer
    Private _IDEscola As Integer
    ''' <summary>
    ''' Source of the grid rows; Recalcula_CGA removes entries from it, so the list shrinks after
    ''' each successful update.
    ''' </summary>
    Private _LdtoVencimentos As New List(Of InovarServices.DALDTOsPESSOAL.DTORecalculoVencimento)
    ''' <summary>
    ''' Keys gathered from ticked rows; rebuilt on every save click and read by Recalcula_CGA on the
    ''' progress task.
    ''' </summary>
    Private _LpksVencimentosParaGravar As New List(Of Integer)
    Private _UtilizadorLOG As String = ""
    Private _TratarDiasHorarioIncompleto As Boolean = False
    ''' <summary>
    ''' True while PreencheGrid adds rows, so chkTodos_CheckedChanged makes no changes to the grid
    ''' during a fill.
    ''' </summary>
    Private Inicio As Boolean = True
    Private _TipoLog As String = ""
    ''' <summary>
    ''' Holds the exception text from starting the progress task; Terminou shows it instead of
    ''' refilling the grid.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    Private PBar As FrmProgressBar
#End Region

    ''' <summary>
    ''' Must be called before the form is used, since the save and export paths rely on the stored
    ''' list, school and user values.
    ''' </summary>
    Overloads Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer,
                 ByVal LdtoVencimentos As List(Of InovarServices.DALDTOsPESSOAL.DTORecalculoVencimento))

        _AnoV = Ano
        _MesV = Mes
        _IDEscola = UserHelper.IDDaEscola
        _UtilizadorLOG = UserHelper.LogUtilizadorIP
        _LdtoVencimentos = LdtoVencimentos
        _TratarDiasHorarioIncompleto = UserHelper.TratarNumDiasSSHorIncompletos

        _TipoLog = "Auxilio Recalculo CGA - " & UCase(DaNomeMes(_MesV, True)) & " - " & _AnoV & ""
        Me.Text = UCase(_TipoLog)

        PreencheGrid()

    End Sub

    ''' <summary>
    ''' Rows are sorted by name and start ticked, and only the first month in each DTO's _ListaMeses
    ''' is shown.
    ''' </summary>
    Private Sub PreencheGrid()
        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        DGAbonos.Clear()
        Dim TotalDiferenca As Double = 0

        For Each DTORecV As InovarServices.DALDTOsPESSOAL.DTORecalculoVencimento In
            _LdtoVencimentos.OrderBy(Function(x) x._Nome)
            DGAbonos.Rows.Add(DTORecV._Processo,
                              DTORecV._Nome, DTORecV._Docente,
                              FormatarTexto2CasaDecimais(DTORecV._ListaMeses(0)._ValorAtual),
                              FormatarTexto2CasaDecimais(DTORecV._ListaMeses(0)._ValorRecalculado),
                              FormatarTexto2CasaDecimais(DTORecV._ListaMeses(0)._ValorDiferenca), True)

            ' The Tag holds the DTO so btnGravar_Click can get back its _FKVencimentoParaCorrigir.
            DGAbonos.LastRow.Tag = DTORecV
            ' The total adds the raw differences before rounding, e.g. 10.50 and -3.25 give 7.25
            ' in lblTotalDiferenca.
            TotalDiferenca = TotalDiferenca + DTORecV._ListaMeses(0)._ValorDiferenca
        Next

        Inicio = False

        lblTotalDiferenca.Text = FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(TotalDiferenca, 2))
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If Not Inicio Then
            For Each LinhaDG As DataGridViewRow In DGAbonos.Rows
                ' Sets the tick in every row, overriding any ticks the user set one by one.
                LinhaDG.Cells(dgtchkProcessar.Name).Value = chkTodos.Checked
            Next
        End If
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        If DGAbonos.Rows.Count = 0 Then
            Exit Sub
        End If

        _LpksVencimentosParaGravar.Clear()
        For Each LinhaDG As DataGridViewRow In DGAbonos.Rows
            ' The cell value is an Object read as a Boolean, so only rows still ticked add their
            ' record key.
            If LinhaDG.Cells(dgtchkProcessar.Name).Value Then
                Dim DTORecV As InovarServices.DALDTOsPESSOAL.DTORecalculoVencimento =
                DirectCast(LinhaDG.Tag, InovarServices.DALDTOsPESSOAL.DTORecalculoVencimento)
                _LpksVencimentosParaGravar.Add(DTORecV._FKVencimentoParaCorrigir)
            End If
        Next
        If _LpksVencimentosParaGravar.Count = 0 Then
            MostraMessageBox("Validação", "Não indicou nenhum vencimento a atualizar")
            Exit Sub
        End If

        Dim jMsgBox As New MyYesOrNoMessageBox With {
        .TituloMensagem = "Atualizar CGA",
        .ConteudoMensagem = "Atualizar vencimento(s) assinalado(s) ?"
        }
        ' The update only starts when the user answers yes; closing or answering no leaves the
        ' data unchanged.
        AddHandler jMsgBox.BotaoSimClicked, AddressOf Ok
        jMsgBox.ShowDialog()
    End Sub

    Private Sub Ok()
        AbreProgress_RecalculoCGA()
    End Sub

    Private Sub AbreProgress_RecalculoCGA()

        _ErroBarraProgresso = ""
        ' The progress bar is keyed by the user's log text, and Terminou is registered before the
        ' task starts.
        PBar = New FrmProgressBar("RECALCCGA_" & _UtilizadorLOG, True)

        PBar.SetTitle("Recalcular CGA")
        PBar.Terminou(AddressOf Terminou)

        Try
            PBar.RunTask(AddressOf Recalcula_CGA)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub


    Private Sub Recalcula_CGA()

        ' Strings.Left keeps the description at no more than 50 characters when the user's log
        ' text is long.
        Dim Descricao As String = Strings.Left("Aux.CGA_052023-" & _UtilizadorLOG, 50)

        ' Forwards progress and range updates from the service to the progress bar.
        Dim progressReporter = New ProgressReporter With {
         .OnReportProgress = Sub(x, y, z) PBar.ReportProgress(x, y, z),
         .OnSetMinMax = Sub(x, y) PBar.SetMinMaxProgressBar(x, y)
        }

        sAux.Recalcula_CGA(_IDEscola, 2023, 5, progressReporter, True, _LpksVencimentosParaGravar, Descricao, "Aux.CGA_052023_V2", "")
        ' Updated rows leave the list only after the run, so the refill shows only rows that were
        ' not sent for update.
        _LdtoVencimentos.RemoveAll(Function(x) _LpksVencimentosParaGravar.Contains(x._FKVencimentoParaCorrigir))

    End Sub

    Private Sub Terminou()
        If Trim(_ErroBarraProgresso) <> "" Then
            ' The grid is left unchanged when an error was captured.
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        PreencheGrid()


    End Sub

    Private Sub CmdExcel_Click(sender As Object, e As EventArgs) Handles CmdExcel.Click
        If DGAbonos.Rows.Count = 0 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim DT = New Data.DataTable

        DT.Columns.Add("Processo", GetType(Integer))
        DT.Columns.Add("Nome", GetType(String))
        DT.Columns.Add("Docente", GetType(String))
        DT.Columns.Add("Atual", GetType(Double))
        DT.Columns.Add("Recalculado", GetType(Double))
        DT.Columns.Add("Diferença", GetType(Double))
        DT.AcceptChanges()

        For Each LinhaDG As DataGridViewRow In DGAbonos.Rows
            ' Amount columns are filled from the grid's formatted text cells, not from the DTO
            ' values.
            DT.Rows.Add(LinhaDG.Cells(dgtProcesso.Name).Value, LinhaDG.Cells(dgtNome.Name).Value, LinhaDG.Cells(dgtDocente.Name).Value, LinhaDG.Cells(dgtAtual.Name).Value, LinhaDG.Cells(dgtRecalculado.Name).Value, LinhaDG.Cells(dgtDiferenca.Name).Value)
        Next

        SendFile(DT.ExportToNewByteArrayExcel(), "Recalculo.xls", DownloadContentType.Excel)

        Me.Cursor = Cursors.Default

    End Sub

End Class
