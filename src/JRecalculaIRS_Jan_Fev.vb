' Lists the salary records handed in by the caller in a grid, lets the user tick rows, and, after
' a confirmation, has the auxiliary service recalculate IRS for months 1 and 2 of the chosen year,
' with a progress bar. PopulateForm stores the year, month, records and user context, then fills
' the grid. Saving collects the ticked rows' keys and opens the confirmation, whose yes button
' starts the background task. When the task ends, the grid is rebuilt from the pruned record list.
' A separate button exports the listed rows to a spreadsheet.
Imports Telerik.Reporting.Drawing
Imports System.Data.SqlClient
Imports InovarServices.ServiceOperations

Public Class JRecalculaIRS_Jan_Fev
    Inherits InovarMais.Core.Web.FormBase

    Private sAux As New InovarServices.Pessoal.AuxiliosServiceNew
    Private _AnoV As Integer
    Private _MesV As Integer
    Private _IDEscola As Integer
    Private _LdtoVencimentos As New Generic.List(Of InovarServices.DALDTOsPESSOAL.DTOValidadorDadosFunc)
    Private _LPKVencimentos As New Generic.List(Of Integer)
    Private _LPKPessoal As New List(Of Integer)
    Private _UtilizadorLOG As String = ""
    ''' <summary>
    ''' Kept True while the grid is being rebuilt, so the select-all handler does nothing during
    ''' that time.
    ''' </summary>
    Dim Inicio As Boolean = True
    Private _NIFEscola As String = ""
    Private _ErroBarraProgresso As String = ""

#Region "Barra de progresso"
    Private PBar As TaskBarEx.FrmProgressBar
#End Region


    ''' <summary>
    ''' Must run before the form is used, because every later step reads the year, month, school and
    ''' user values stored here.
    ''' </summary>
    Public Sub PopulateForm(Ano As Integer, Mes As Integer, LdtoVencimentos As Generic.List(Of InovarServices.DALDTOsPESSOAL.DTOValidadorDadosFunc), Titulo As String)

        '—————————— variaveis
        _AnoV = Ano
        _MesV = Mes
        _IDEscola = UserHelper.IDDaEscola
        _UtilizadorLOG = UserHelper.LogUtilizadorIP
        _LdtoVencimentos = LdtoVencimentos
        _NIFEscola = UserHelper.EscolaNIFEscola
        Me.Text = Titulo
        PreencheGrid()
        'Coordenadores excepção para gravar até dia 23 do mês (Não visualizam as checkbox para proteção do sistema)
        If UserHelper.TipoUtilizadorProgramaInovar = False Then
            If Now.Date > New Date(Ano, Mes, 23).Date Then
                Me.btnGravar.Visible = False
                Me.chkTodos.Visible = False
                Me.dgtchkProcessar.Visible = False
            End If
        End If

    End Sub
    Private Sub PreencheGrid()
        Dim LNomeFI() As String
        Me.Cursor = Cursors.WaitCursor
        Inicio = True

        DGAbonos.Clear()

        For Each dtoV As InovarServices.DALDTOsPESSOAL.DTOValidadorDadosFunc In _LdtoVencimentos.OrderBy(Function(x) x.Nome_Funcionario)

            ' Nome_Funcionario is expected to hold two parts joined by "##"; the first part goes
            ' to the name column and the second to the next column.
            LNomeFI = Split(dtoV.Nome_Funcionario, "##")

            ' The amounts are shown as two-decimal text, and the trailing False leaves the tick
            ' box unchecked.
            DGAbonos.Rows.Add(dtoV.Numero_Processo, LNomeFI(0), LNomeFI(1), Utils.FormatarTexto2CasaDecimais(dtoV.Valor_Abonos), Utils.FormatarTexto2CasaDecimais(dtoV.Valor_Descontos), False)
            With Me.DGAbonos.LastRow
                ' A key of 0 marks a month with no processed record, so the row is shown in red
                ' and its tick box is locked, which keeps it out of both select-all and saving.
                If dtoV.PK_Vencimento = 0 Then
                    .DefaultCellStyle.ForeColor = Color.Red
                    .Cells(dgtchkProcessar.Name).ReadOnly = True
                    .Cells(dgtchkProcessar.Name).ToolTipText = "O vencimento de " & Utils.DaNomeMes(_MesV, False) & " ainda não está processado (não será possivel corrigir)"
                End If
                ' The record is kept on the row so that saving and exporting read the original
                ' values rather than the formatted cell text.
                .Tag = dtoV  'Guarda no tag a instancia do vencimento
            End With
        Next
        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTodos.CheckedChanged
        If Inicio = False Then
            For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In DGAbonos.Rows
                ' Locked rows are skipped, so select-all never ticks a row whose key is 0.
                If row.Cells(dgtchkProcessar.Name).ReadOnly = False Then row.Cells(dgtchkProcessar.Name).Value = chkTodos.Checked()
            Next
        End If

    End Sub

    Private Sub btnGravar_Click(sender As System.Object, e As System.EventArgs) Handles btnGravar.Click
        '—————————————— Gravar
        If DGAbonos.Rows.Count = 0 Then Return
        _LPKVencimentos.Clear()
        _LPKPessoal.Clear()
        For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In DGAbonos.Rows
            ' Record keys are gathered once per ticked row, while person keys are deduplicated
            ' because one person can appear in several rows.
            If CBool(row.Cells(dgtchkProcessar.Name).Value) Then
                Dim dto As InovarServices.DALDTOsPESSOAL.DTOValidadorDadosFunc = row.Tag
                _LPKVencimentos.Add(dto.PK_Vencimento)
                If _LPKPessoal.Contains(dto.PK_Pessoal) = False Then
                    _LPKPessoal.Add(dto.PK_Pessoal)
                End If
            End If
        Next

        If _LPKVencimentos.Count = 0 Then
            Utils.MostraMessageBox("Validação", "Não indicou nenhum vencimento a Processar")
            Exit Sub
        End If

        ' Ok runs only through the yes-button event, so declining leaves the collected lists
        ' unused and starts nothing.
        Dim _YesOrNoforMessageBox As New MyYesOrNoMessageBox With {.TituloMensagem = "Atualizar IRS", .ConteudoMensagem = "Atualizar e Gravar vencimentos assinalados ?"}
        AddHandler _YesOrNoforMessageBox.BotaoSimClicked, AddressOf Ok
        _YesOrNoforMessageBox.ShowDialog()
    End Sub

    Private Sub Ok()
        AbreProgressIRS_Jan_Fev()
    End Sub

    Private Sub AbreProgressIRS_Jan_Fev()
        _ErroBarraProgresso = ""
        ' The task name joins a fixed prefix with the user's log string.
        PBar = New TaskBarEx.FrmProgressBar("RECAL_IRS_MES_SAVE_" & _UtilizadorLOG, True)
        PBar.SetTitle("Recalculo IRS - Gravar valores")
        ' Registers the grid rebuild to run when the task finishes.
        PBar.Terminou(AddressOf TerminouGravacao)

        Try
            PBar.RunTask(AddressOf RecalculaIRS)  'Inicia tarefa
        Catch ex As System.Exception
            '————————————————————————————————————————————————————————————————————————————— erro do servidor
            _ErroBarraProgresso = ex.ToString
            Utils.MostraMessageBox("Erro", ex.Message)
        End Try
    End Sub
    Private Sub RecalculaIRS()
        _ErroBarraProgresso = ""

        Dim _ProgressReporter = New InovarMais.Core.Shared.ProgressReporter

        ' These lambdas forward the service's progress and range updates to the progress bar.
        _ProgressReporter.OnReportProgress = Sub(x, y, z) Me.PBar.ReportProgress(x, y, z)
        _ProgressReporter.OnSetMinMax = Sub(x, y) Me.PBar.SetMinMaxProgressBar(x, y)


        ' Months 1 and 2 are fixed here whatever _MesV holds, and the service receives the person
        ' keys rather than the record keys.
        sAux.Recalcula_IRS_JaneiroParaFevereiro(_IDEscola, _AnoV, 1, 2,
                                                _LPKPessoal, _UtilizadorLOG, _ProgressReporter, _NIFEscola)
        ' Ticked rows are dropped from the source list once the recalculation has run, so the
        ' PreencheGrid run by TerminouGravacao no longer lists them.
        _LdtoVencimentos.RemoveAll(Function(x) _LPKVencimentos.Contains(x.PK_Vencimento))
    End Sub
    Private Sub TerminouGravacao()
        PreencheGrid()
    End Sub

    Private Sub CmdExcel_Click(sender As System.Object, e As System.EventArgs) Handles CmdExcel.Click
        '—————————————— Gera um ficheiro Excel com todos os dados do grid
        If DGAbonos.Rows.Count = 0 Then Exit Sub
        Dim _DT As DataTable

        '—————————— Cursor de Espera
        Me.Cursor = Cursors.WaitCursor

        _DT = New DataTable()
        _DT.Columns.Add("Processo", GetType(Integer))
        _DT.Columns.Add("Nome", GetType(String))
        _DT.Columns.Add("FF", GetType(Integer))
        _DT.Columns.Add("IRS Atual", GetType(Double))
        _DT.Columns.Add("IRS Recalculado", GetType(Double))
        _DT.AcceptChanges()
        Dim LNomeFI() As String
        Dim V As InovarServices.DALDTOsPESSOAL.DTOValidadorDadosFunc
        For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In DGAbonos.Rows
            V = row.Tag
            LNomeFI = Split(V.Nome_Funcionario, "##")

            ' The second name part must convert to an integer for the "FF" column, and the raw
            ' Double amounts are written instead of formatted text.
            _DT.Rows.Add(V.Numero_Processo, LNomeFI(0), CInt(LNomeFI(1)), V.Valor_Abonos, V.Valor_Descontos)
        Next


        ' The table is turned into an Excel byte array and sent to the browser as a download.
        Me.SendFile(_DT.ExportToNewByteArrayExcel, "RecalculoIRS.xls", InovarMais.Core.Shared.DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub


End Class
