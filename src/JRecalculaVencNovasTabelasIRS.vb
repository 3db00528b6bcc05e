' Lists one month's salary records with their current and recalculated IRS values so the user can
' tick rows and save the recalculation for them. PopulateForm stores the year, month, school
' context and records, then PreencheGrid fills the grid. Saving collects the ticked records' keys
' and asks for confirmation, and the yes button starts RecalculaIRS as a background task.
' FimRecalculaIRS then drops the saved records on success and refills the grid. CmdExcel exports
' every listed row, ticked or not.
Imports Gizmox.WebGUI.Forms
Imports INOVARCore.KeysServices
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal
Public Class JRecalculaVencNovasTabelasIRS
    Inherits FormBase
    Dim sAux As New AuxiliosService
    Private _AnoV As Integer
    Private _MesV As Integer
    Private _IDEscola As Integer
    Private _LdtoVencimentos As New List(Of DTOValidadorDadosFunc)
    Private _LPKVencimentos As New List(Of Integer)
    Private _LPKPessoal As New List(Of Integer)
    Private _UtilizadorLOG As String = ""
    Private Inicio As Boolean = True
    Private _NIFEscola As String = ""
    Private _ErroBarraProgresso As String = ""

    ''' <summary>
    ''' Each record's Nome_Funcionario must hold two parts joined by "##", and Outras_Observacoes
    ''' two numbers joined by "##", because PreencheGrid and the export index both halves.
    ''' </summary>
    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer, ByVal LdtoVencimentos As List(Of DTOValidadorDadosFunc))
        _AnoV = Ano
        _MesV = Mes
        _IDEscola = UserHelper.IDDaEscola
        _UtilizadorLOG = UserHelper.LogUtilizadorIP
        _LdtoVencimentos = LdtoVencimentos
        _NIFEscola = UserHelper.EscolaNIFEscola
        lbTitulo.Text = "RECALCULAR IRS " & UCase(Utils.DaNomeMes(Mes, False)) & " - " & Ano
        PreencheGrid()
    End Sub

    Private Sub PreencheGrid()
        Me.Cursor = Cursors.WaitCursor
        ' Inicio stays True while the grid is rebuilt, so chkTodos_CheckedChanged ignores check
        ' changes during the fill.
        Inicio = True
        DGAbonos.Clear()
        For Each dto In _LdtoVencimentos.OrderBy(Function(x) x.Nome_Funcionario)
            Dim info() As String = Split(dto.Nome_Funcionario, "##")
            Dim infoIRS() As String = Split(dto.Outras_Observacoes, "##")
            ' The first "##" part of the name fills the name column and the second fills the next
            ' column. Both halves of Outras_Observacoes are shown as numbers, and every row starts
            ' unticked.
            DGAbonos.Rows.Add(dto.Numero_Processo, info(0), info(1), Utils.FormatarTexto2CasaDecimais(dto.Valor_Abonos), Utils.FormatarTexto2CasaDecimais(dto.Valor_Descontos), Utils.FormatarTexto2CasaDecimais(dto.Valor_Receber), Utils.FormatarTexto2CasaDecimais(CDbl(infoIRS(0))), Utils.FormatarTexto2CasaDecimais(CDbl(infoIRS(1))), False)
            ' The record rides on the row's Tag so saving and export read keys and raw values from
            ' it, not from the formatted cells.
            DGAbonos.LastRow.Tag = dto
        Next
        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If Inicio Then Exit Sub
        For Each row As DataGridViewRow In DGAbonos.Rows
            row.Cells.Item(dgtchkProcessar.Name).Value = chkTodos.Checked
        Next
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        If DGAbonos.Rows.Count = 0 Then Exit Sub
        ' Both key lists are rebuilt on each click, so nothing from an earlier save carries over.
        _LPKVencimentos.Clear()
        _LPKPessoal.Clear()
        For Each rowa As DataGridViewRow In DGAbonos.Rows
            If rowa.Cells.Item(dgtchkProcessar.Name).Value Then
                Dim dto = CType(rowa.Tag, DTOValidadorDadosFunc)
                _LPKVencimentos.Add(dto.PK_Vencimento)
                ' Keys of people are kept without duplicates: three ticked rows, two of them for
                ' one person, give three vencimento keys and two person keys.
                If Not _LPKPessoal.Contains(dto.PK_Pessoal) Then
                    _LPKPessoal.Add(dto.PK_Pessoal)
                End If
            End If
        Next
        If _LPKVencimentos.Count = 0 Then
            Utils.MostraMessageBox("Validação", "Não indicou nenhum vencimento a Processar")
            Exit Sub
        End If

        Dim myMessageBox = New MyYesOrNoMessageBox
        myMessageBox.TituloMensagem = "Atualizar IRSS"
        myMessageBox.ConteudoMensagem = "Atualizar e Gravar vencimentos assinalados ?"
        AddHandler myMessageBox.BotaoSimClicked, AddressOf Ok
        myMessageBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs only when the yes button of the confirmation box is clicked.
    ''' </summary>
    Private Sub Ok()
        ' FimRecalculaIRS runs when the task completes and rebuilds the grid.
        StartAsyncTask(AddressOf RecalculaIRS, AddressOf FimRecalculaIRS, 6000, "", Nothing)
    End Sub

    Private Sub FimRecalculaIRS()
        ' Processed entries leave the list only when the task succeeded, so the refill shows
        ' only rows not yet processed.
        If _ErroBarraProgresso = "" Then
            _LdtoVencimentos.RemoveAll(Function(x) _LPKVencimentos.Contains(x.PK_Vencimento))
        Else
            Utils.MostraMessageBox("Erro", "Não foi possível recalcular o IRS dos vencimentos assinalados")
        End If
        PreencheGrid()
    End Sub

    Private Sub RecalculaIRS()
        ' The error text is cleared before each run, so FimRecalculaIRS judges only this run.
        _ErroBarraProgresso = ""
        Try
            Dim DescricaoAuxilio As String = "Auxilio Recalculo IRS " & UCase(Utils.DaNomeMes(_MesV, False)) & " " & _AnoV
            ' The month is passed twice, so the recalculation covers that single month, for the
            ' vencimento keys gathered in btnGravar_Click.
            sAux.RecalculaIRS_NovasTabelasIRS(_IDEscola, _AnoV, _MesV, _MesV, _LPKVencimentos, True, _UtilizadorLOG, DescricaoAuxilio, Nothing, _NIFEscola)
        Catch ex As Exception
            ' The full exception text is stored, and FimRecalculaIRS shows a generic message when
            ' it is not empty.
            _ErroBarraProgresso = ex.ToString
            Exit Sub
        Finally
            ' Finally runs after the Exit Sub in Catch too, so the task is always marked finished
            ' and FimRecalculaIRS always runs.
            SetAsyncTaskAsFinished()
        End Try
    End Sub

    Private Sub CmdExcel_Click(sender As Object, e As EventArgs) Handles CmdExcel.Click
        If DGAbonos.Rows.Count = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim dt As New System.Data.DataTable
        dt.Columns.Add("Processo", GetType(Integer))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("FF", GetType(Integer))
        dt.Columns.Add("IRS Atual", GetType(Double))
        dt.Columns.Add("IRS Recalculado", GetType(Double))
        dt.Columns.Add("IRSS Atual", GetType(Double))
        dt.Columns.Add("IRSS Recalculado", GetType(Double))
        dt.Columns.Add("IRSS Natal (Dif.)", GetType(Double))
        dt.AcceptChanges()

        For Each rowa As DataGridViewRow In DGAbonos.Rows
            Dim dto = CType(rowa.Tag, DTOValidadorDadosFunc)
            Dim info() As String = Split(dto.Nome_Funcionario, "##")
            Dim infoIRS() As String = Split(dto.Outras_Observacoes, "##")
            ' Fields go to the columns by position: Valor_Abonos, Valor_Descontos and
            ' Valor_Receber land under the three columns after FF, then the two Outras_Observacoes
            ' numbers. The last column is left empty.
            dt.Rows.Add(dto.Numero_Processo, info(0), CInt(info(1)), dto.Valor_Abonos, dto.Valor_Descontos, dto.Valor_Receber, CDbl(infoIRS(0)), CDbl(infoIRS(1)))
        Next

        SendFile(dt.ExportToNewByteArrayExcel, "RecalculoIRS.xls", DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub

End Class
