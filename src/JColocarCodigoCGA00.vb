' Lists salary records for one year and month in a grid, lets the user tick rows, and, after a
' yes/no confirmation, passes the ticked records to AuxiliosService to create CGA '00' codes on a
' background task. PopulateForm must run first: it stores the year, month, school and log user,
' then fills the grid. Each grid row keeps its record in Tag, which the save and Excel export read
' back. The background task reloads the list from the service, and its completion handler rebuilds
' the grid and reports any error left in a shared field.
Imports InovarServices.Pessoal
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports Gizmox.WebGUI.Forms

Public Class JColocarCodigoCGA00
#Region "Variaveis"

    Private sAux As New AuxiliosService
    Private _AnoV As Integer
    Private _MesV As Integer
    Private _IDEscola As Integer
    Private _UtilizadorLOG As String = ""
    ''' <summary>
    ''' True while the grid is being rebuilt, so the select-all handler ignores changes made during
    ''' loading.
    ''' </summary>
    Private Inicio As Boolean = True

    Private _LdtoVencimentos As New List(Of DTOVencimentosDadosFunc)

    ''' <summary>
    ''' Holds the ticked records from btnGravar_Click until the background RecalculaIRS uses them;
    ''' it is cleared on each save.
    ''' </summary>
    Private _LdtoVencimentosAlterar As New List(Of DTOVencimentosDadosFunc)

    ''' <summary>
    ''' Empty means the last background run succeeded; otherwise it holds the exception text,
    ''' written on the worker and read by FimRecalculaIRS.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""

#End Region

#Region "Formulário"
    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer, ByVal LdtoVencimentos As List(Of DTOVencimentosDadosFunc))
        _AnoV = Ano
        _MesV = Mes
        _IDEscola = UserHelper.IDDaEscola
        _UtilizadorLOG = UserHelper.LogUtilizadorIP
        _LdtoVencimentos = LdtoVencimentos
        Me.Text = "INSERIR CÓDIGO CGA '00' " & UCase(Utils.DaNomeMes(Mes, False)) & " - " & Ano & ""
        PreencheGrid()
    End Sub

#End Region

#Region "Preenche Grid"
    Private Sub PreencheGrid()
        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        DGAbonos.Clear()
        For Each oDtoVencimento In _LdtoVencimentos.OrderBy(Function(x) x.Nome_Pessoal)
            With oDtoVencimento
                ' The last value, False, leaves the process checkbox unticked, so every rebuild,
                ' including the one after saving, clears all selections.
                DGAbonos.Rows.Add(.FK_Vinculo, .Nome_Pessoal, .Horario_Semanal, .Horario_Completo, .Vencimentos_Base, .Taxa_ReducaoSalarial, False)
                ' Keeping the record in Tag lets later handlers use the record itself rather than
                ' re-reading cell values.
                DGAbonos.LastRow.Tag = oDtoVencimento
            End With
        Next
        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Marca Todos DosPagamento"
    Private Sub chkTodos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTodos.CheckedChanged
        If Inicio = True Then Exit Sub
        For Each oDtoRow As DataGridViewRow In DGAbonos.Rows
            With oDtoRow
                .Cells(dgtchkProcessar.Name).Value = chkTodos.Checked
            End With
        Next
    End Sub

#End Region

#Region "Processar Vencimentos"
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If DGAbonos.Rows.Count = 0 Then Exit Sub

        _LdtoVencimentosAlterar.Clear()
        For Each oDTORow As DataGridViewRow In DGAbonos.Rows
            With oDTORow
                ' The cell value is converted implicitly to Boolean, so an unset (Nothing) cell
                ' counts as not ticked.
                If .Cells(dgtchkProcessar.Name).Value Then
                    Dim oDTOVencimento As DTOVencimentosDadosFunc = CType(oDTORow.Tag, DTOVencimentosDadosFunc)
                    _LdtoVencimentosAlterar.Add(oDTOVencimento)
                End If
            End With
        Next

        If _LdtoVencimentosAlterar.Count = 0 Then
            Utils.MostraMessageBox("Validação", "Não indicou nenhum vencimento para alterar")
            Exit Sub
        End If

        Dim oMyBox As MyYesOrNoMessageBox = New MyYesOrNoMessageBox
        With oMyBox
            .TituloMensagem = "Codigo CGA '00'"
            .ConteudoMensagem = "Alterar vencimentos assinalados ?"
            ' Ok runs only when the user clicks Yes; any other answer just closes the dialog with
            ' nothing changed.
            AddHandler .BotaoSimClicked, AddressOf Ok
            .ShowDialog()
        End With
    End Sub

    Private Sub Ok()
        ' RecalculaIRS runs as the background work and FimRecalculaIRS runs when it completes.
        StartAsyncTask(New Action(AddressOf RecalculaIRS), New Action(AddressOf FimRecalculaIRS), 6000, "", Nothing)
    End Sub

    Private Sub FimRecalculaIRS()
        PreencheGrid()
        If _ErroBarraProgresso <> "" Then
            Utils.MostraMessageBox("Erro", "Não foi possível alterar os vencimentos assinalados.")
        End If
    End Sub

    Private Sub RecalculaIRS()
        _ErroBarraProgresso = ""
        Try

            sAux.CreateCodigosCGA00(_LdtoVencimentosAlterar, _AnoV, _MesV, _UtilizadorLOG, "AUXILIO COLOCAR CODIGO 00", False, DateTime.MinValue)
            ' The list is reloaded only after the codes are created; if either call throws, the
            ' previous list stays and the grid is rebuilt from it.
            _LdtoVencimentos = sAux.GetVencimentosParaCodigosCGA00(_IDEscola, _AnoV, _MesV)

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Placed in Finally so the task is marked finished on failure as well as on success.
            SetAsyncTaskAsFinished()
        End Try
    End Sub
#End Region

#Region "Gerar Excel"
    Private Sub CmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExcel.Click
        If DGAbonos.Rows.Count = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim MyTable As New DataTable
        MyTable.Columns.Add("Processo", GetType(Integer))
        MyTable.Columns.Add("Nome", GetType(String))
        MyTable.Columns.Add("Venc. Base Mês Anterior", GetType(Double))
        MyTable.Columns.Add("Redução Mês Anterior", GetType(Double))
        MyTable.Columns.Add("Venc. Base Mês Atual", GetType(Double))
        MyTable.Columns.Add("Redução Mês Atual", GetType(Double))
        MyTable.AcceptChanges()
        For Each oDTORow As DataGridViewRow In DGAbonos.Rows
            Dim oDtoVencimento As DTOVencimentosDadosFunc = CType(oDTORow.Tag, DTOVencimentosDadosFunc)
            ' Values are added by position, so the order of these arguments decides which property
            ' lands under each header defined above.
            MyTable.Rows.Add(oDtoVencimento.FK_Vinculo, oDtoVencimento.Nome_Pessoal, oDtoVencimento.Horario_Semanal, oDtoVencimento.Horario_Completo, _
                        oDtoVencimento.Vencimentos_Base, oDtoVencimento.Taxa_ReducaoSalarial)
        Next

        ' The table is sent as a download to the user's browser rather than saved on the server.
        SendFile(MyTable.ExportToNewByteArrayExcel(), "Codigo_CGA_00.xls", DownloadContentType.Excel2007)
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
