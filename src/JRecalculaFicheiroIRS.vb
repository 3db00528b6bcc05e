' Lets the user pick a month and recalculate the IRS file's ADSE and optional-contribution values
' for a fixed year, then shows current against recalculated figures per employee. PopulateForm
' must run first: it stores the year, school and log user and fills the month combo. Recalcular
' runs RecalculaFichIRS as an async task with PreencheGrid as its completion callback, and the two
' share _LdtoFicheiroIRS and _ErroBarraProgresso. Gravar asks for confirmation, sends the checked
' rows to the service, then repeats the same recalculate-and-fill cycle to refresh the grid.
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal
Imports InovarMais.Core.Ext
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs
Imports Gizmox.WebGUI.Forms

Public Class JRecalculaFicheiroIRS
    Inherits FormBase

    Private sAux As New AuxiliosService

    ''' <summary>
    ''' _AnoV is set only by PopulateForm, while _MesV is set on each Recalcular click and reused by
    ''' the refresh in Ok.
    ''' </summary>
    Private _AnoV As Integer
    Private _MesV As Integer
    Private _IDEscola As Int32

    Private _UtilizadorLOG As String = ""
    ''' <summary>
    ''' Replaced by each recalculation and read by PreencheGrid; each grid row's Tag points to one
    ''' item of this list.
    ''' </summary>
    Private _LdtoFicheiroIRS As New List(Of DTOLinhaFicheiroIRS)
    ''' <summary>
    ''' Carries the exception text from the background task to the completion callback; empty means
    ''' the call succeeded.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""

    Sub PopulateForm(Ano As Int32)
        _AnoV = Ano
        _IDEscola = UserHelper.IDDaEscola
        _UtilizadorLOG = UserHelper.LogUtilizadorIP

        PreencheComboMeses()
    End Sub

    Private Sub PreencheComboMeses()

        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()

        Dim dt As DataTable
        dt = New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))

        ' The ID column holds the month number, so SelectedValue gives, for example, 3 when the
        ' third month's name is chosen.
        For i = 1 To 12
            dt.Rows.Add(i, DaNomeMes(i, False))
        Next

        dt.AcceptChanges()

        'Preenche combo
        Gui.FillCombo(Me.cmbMes, dt, "Valor", "ID")
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000
    End Sub

    ''' <summary>
    ''' Runs as the completion callback of the async task, after RecalculaFichIRS has filled the
    ''' shared list or the error text.
    ''' </summary>
    Private Sub PreencheGrid()
        DGAbonos.Clear()
        lbTotalADSEAtual.Text = ""
        lbTotalADSERecalc.Text = ""
        lbTotalFacultAtual.Text = ""
        lbTotalFacultRecalc.Text = ""

        ' On failure the grid and totals stay cleared (done above), and only the error popup is
        ' shown.
        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Dim TotalADSEActual As Double = 0
        Dim TotalQotizacActual As Double = 0
        Dim TotalContribFacultActual As Double = 0
        Dim TotalContribFacultRecalculado As Double = 0

        ' Rows are sorted by employee name.
        For Each linha In _LdtoFicheiroIRS.OrderBy(Function(x) x.Nome_Funcionario)
            DGAbonos.Rows.Add(linha.Numero_Processo,
                                linha.Nome_Funcionario,
                                FormatarTexto2CasaDecimais(linha.Isento_Sobretaxa),
                                FormatarTexto2CasaDecimais(linha.Isento_Sindicatos),
                                FormatarTexto2CasaDecimais(linha.Contribuicao_ADSE),
                                FormatarTexto2CasaDecimais(linha._ContribuicoesFacultativas),
                                False)

            ' Totalizadores
            TotalADSEActual += linha.Isento_Sobretaxa
            TotalQotizacActual += linha.Isento_Sindicatos
            TotalContribFacultActual += linha.Contribuicao_ADSE
            TotalContribFacultRecalculado += linha._ContribuicoesFacultativas
            ' Storing the DTO in the Tag lets Ok and the Excel export recover the record without
            ' parsing formatted cell text.
            DGAbonos.LastRow.Tag = linha
        Next

        'Totalizações
        lbTotalADSEAtual.Text = FormatarTexto2CasaDecimais(TotalADSEActual)
        lbTotalADSERecalc.Text = FormatarTexto2CasaDecimais(TotalContribFacultActual)
        lbTotalFacultAtual.Text = FormatarTexto2CasaDecimais(TotalQotizacActual)
        lbTotalFacultRecalc.Text = FormatarTexto2CasaDecimais(TotalContribFacultRecalculado)

        Cursor = Cursors.Default
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        For Each Linha As DataGridViewRow In DGAbonos.Rows
            ' Sets the process checkbox on every row, including rows the user had set
            ' individually.
            Linha.Cells(dgtchkProcessar.Name).Value = chkTodos.Checked
        Next
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        If DGAbonos.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim YesOrNo = New MyYesOrNoMessageBox With {.TituloMensagem = "Atualizar Ficheiro",
                                                   .ConteudoMensagem = "Atualizar registos assinalados ?"}

        ' Ok runs only if the user answers yes; otherwise nothing is sent.
        AddHandler YesOrNo.BotaoSimClicked, AddressOf Ok
        YesOrNo.ShowDialog()
    End Sub

    Private Sub Ok()
        Dim LRegistosFicheiroAtualizar As New List(Of DTOLinhaFicheiroIRS)

        Cursor = Cursors.WaitCursor
        For Each Linha As DataGridViewRow In DGAbonos.Rows
            ' Only rows whose checkbox cell is True are collected.
            If CType(Linha.Cells(dgtchkProcessar.Name).Value, Boolean) = True Then
                ' Quando for para atualizar a Linha corresponde ao objeto
                Dim dto As DTOLinhaFicheiroIRS = Linha.Tag
                LRegistosFicheiroAtualizar.Add(dto)
            End If
        Next

        ' Nothing is sent to the service when no row is checked.
        If LRegistosFicheiroAtualizar.Count = 0 Then
            Cursor = Cursors.Default
            MostraMessageBox("Validação", "Não indicou nenhum registo a retificar")
            Exit Sub
        End If

        'Atualizar Registos
        sAux.UpdateFicheiroIRS_ContribFacult_ADSE(LRegistosFicheiroAtualizar, Mid("AUX RECALC FICH IRS CONTRIB FACULT » " & _UtilizadorLOG, 1, 255))

        'Recalcular 
        StartAsyncTask(AddressOf RecalculaFichIRS,
                       AddressOf PreencheGrid, 6000, "")

        Cursor = Cursors.Default
    End Sub

    Private Sub RecalculaFichIRS()
        _ErroBarraProgresso = ""
        ' Cleared first so that, if the service throws, PreencheGrid finds an empty list along
        ' with the error text.
        _LdtoFicheiroIRS.Clear()

        Try
            'Esta função pode demorar
            _LdtoFicheiroIRS = sAux.CheckRecalculoFicheiroIRS_ContribFacult_ADSE(_AnoV, _MesV)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            ' In Finally so the task is marked finished, and the callback can run, whether or not
            ' the service call threw.
            SetAsyncTaskAsFinished()
        End Try

    End Sub

    Private Sub CmdExcel_Click(sender As Object, e As EventArgs) Handles CmdExcel.Click
        If DGAbonos.Rows.Count = 0 Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Dim dt As New DataTable
        dt.Columns.Add("Processo", GetType(Int32))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("ADSE Atual", GetType(Double))
        dt.Columns.Add("Contrib. Facult. Atual", GetType(Double))
        dt.Columns.Add("ADSE Recalculado", GetType(Double))
        dt.Columns.Add("Contrib. Facult. Recalculado", GetType(Double))
        dt.AcceptChanges()

        For Each Linha As DataGridViewRow In Me.DGAbonos.Rows
            ' Values come from the tagged DTO, so the export holds raw doubles rather than the
            ' grid's two-decimal text.
            Dim Ldto As DTOLinhaFicheiroIRS = Linha.Tag
            ' Campos
            dt.Rows.Add(Ldto.Numero_Processo,
                            Ldto.Nome_Funcionario,
                            Ldto.Isento_Sobretaxa,
                            Ldto.Isento_Sindicatos,
                            Ldto.Contribuicao_ADSE,
                            Ldto._ContribuicoesFacultativas)
        Next

        Me.SendFile(dt.ExportToNewByteArrayExcel(), "RecalculoFicheiroIRS.xls", DownloadContentType.Excel)
        Cursor = Cursors.Default
    End Sub

    Private Sub btRecalcular_Click(sender As Object, e As EventArgs) Handles btRecalcular.Click
        ' Recalcular o Ficheiro de IRS
        If Me.cmbMes.SelectedItem Is Nothing Then
            MostraMessageBox("Auxilios", "Mês inválido")
            Exit Sub
        End If

        _MesV = CInt(Me.cmbMes.SelectedValue)

        ' Lanças a barra de progress.
        StartAsyncTask(AddressOf RecalculaFichIRS,
                                 AddressOf PreencheGrid, 6000, "")
    End Sub
End Class
