' Shows a period's salary records in a grid, sorted by name, with one tick box per row, and
' applies CGA '25' codes to the ticked records. The caller passes the year, month and record list
' to PopulateForm, which fills the grid and keeps each record in its row's Tag. Saving collects
' the ticked rows and asks for confirmation. A background task then sends them to AuxiliosService
' and reloads the list. PreencheGrid runs again when the task ends and reports any error it
' caught. The grid can also be exported to Excel.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.Pessoal

Public Class JColocarCodigoCGA25
    Inherits FormBase

    Private sAux As AuxiliosService = New AuxiliosService

    Private _AnoV As Integer

    Private _MesV As Integer

    Private _IDEscola As Integer

    Private _UtilizadorLOG As String = ""
    ''' <summary>
    ''' Stays true until the first fill of the grid ends, so the "all" tick box does nothing before
    ''' there are rows to change.
    ''' </summary>
    Private Inicio As Boolean = True

    Private _LdtoVencimentos As List(Of DALDTOs.DTOVencimentosDadosFunc) = New List(Of DALDTOs.DTOVencimentosDadosFunc)
    Private _LdtoVencimentosAlterar As List(Of DALDTOs.DTOVencimentosDadosFunc) = New List(Of DALDTOs.DTOVencimentosDadosFunc)


    ''' <summary>
    ''' Filled by the background task when the service throws; PreencheGrid shows it once and then
    ''' empties it.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""


#Region "Load"

    ''' <summary>
    ''' Sets the period, school and logged user before the grid is first filled; the save path
    ''' reuses all of these.
    ''' </summary>
    Public Sub PopulateForm(Ano As Integer, Mes As Integer, LdtoVencimentos As List(Of DALDTOs.DTOVencimentosDadosFunc))

        _AnoV = Ano
        _MesV = Mes

        _IDEscola = UserHelper.IDDaEscola
        _UtilizadorLOG = UserHelper.LogUtilizadorIP

        _LdtoVencimentos = LdtoVencimentos

        Me.Text = "INSERIR CÓDIGO CGA '25' " + UCase(DaNomeMes(Mes, False)) + " - " & Ano & ""

        Call PreencheGrid()

    End Sub

    Private Sub PreencheGrid()

        Cursor = Cursors.WaitCursor

        Inicio = True

        Me.DGAbonos.Clear()

        ' Every tick box starts unticked, so after each reload nothing is selected until the user
        ' ticks rows again.
        For Each _Dto In (From n In _LdtoVencimentos Select n Order By n.Nome_Pessoal)
            Me.DGAbonos.Rows.Add(_Dto.FK_Vinculo, _Dto.Nome_Pessoal, _Dto.Vencimentos_Base, False)
            Me.DGAbonos.LastRow.Tag = _Dto
        Next

        Inicio = False
        Cursor = Cursors.Default

        If _ErroBarraProgresso <> "" Then
            MostraMessageBox("Erro", _ErroBarraProgresso)
            _ErroBarraProgresso = ""
        End If


    End Sub

#End Region


#Region "Botões"

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged

        If Inicio Then
            Exit Sub
        End If

        For Each _Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGAbonos.Rows
            _Row.Cells(dgtchkProcessar.Name).Value = chkTodos.Checked
        Next

    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click

        If DGAbonos.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Emptied on each click so rows ticked on an earlier save are not sent again.
        _LdtoVencimentosAlterar.Clear()
        For Each _Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGAbonos.Rows
            If CBool(_Row.Cells(dgtchkProcessar.Name).Value) Then
                Dim dto = CType(_Row.Tag, DALDTOs.DTOVencimentosDadosFunc)
                _LdtoVencimentosAlterar.Add(dto)
            End If
        Next

        If _LdtoVencimentosAlterar.Count = 0 Then
            MostraMessageBox("Validação", "Não indicou nenhum vencimento para alterar")
            Exit Sub
        End If

        Dim MsgGravar As New MyYesOrNoMessageBox
        MsgGravar.TituloMensagem = "Codigo CGA '25'"
        MsgGravar.ConteudoMensagem = "Alterar vencimentos assinalados ?"

        ' Ok runs only when the user answers Yes; answering No leaves the ticked rows untouched.
        AddHandler MsgGravar.BotaoSimClicked, AddressOf Me.Ok
        MsgGravar.ShowDialog()

    End Sub


    Private Sub Ok()

        ' RecalculaIRS does the service work off the form, and PreencheGrid is passed as the
        ' callback that refreshes the grid afterwards.
        StartAsyncTask(AddressOf RecalculaIRS, AddressOf PreencheGrid, 6 * 1000, "", Nothing)

    End Sub

    Private Sub RecalculaIRS()

        _ErroBarraProgresso = ""

        Try

            sAux.CreateCodigosCGA25(_LdtoVencimentosAlterar, _AnoV, _MesV, _UtilizadorLOG)

            ' Reloads from the service so the grid shows what was stored; if the create call
            ' throws, this is skipped and the old list is redisplayed.
            _LdtoVencimentos = sAux.GetVencimentosParaCodigosCGA25(_IDEscola, _AnoV, _MesV)

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString

        Finally

            ' Sits in Finally so the task is marked finished even when a service call fails.
            SetAsyncTaskAsFinished()

        End Try

    End Sub

    Private Sub CmdExcel_Click(sender As Object, e As EventArgs) Handles CmdExcel.Click

        If DGAbonos.Rows.Count = 0 Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim dt As New DataTable()

        dt.Columns.Add("Processo", GetType(Integer))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("Subsidio Refeicao", GetType(String))
        dt.AcceptChanges()

        ' Exports every row from its Tag record, whether or not it is ticked.
        For Each _Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGAbonos.Rows

            Dim dtoVencimento = CType(_Row.Tag, DALDTOs.DTOVencimentosDadosFunc)

            dt.Rows.Add(dtoVencimento.FK_Vinculo, dtoVencimento.Nome_Pessoal, dtoVencimento.Vencimentos_Base)
        Next

        SendFile(dt.ExportToNewByteArrayExcel, "Codigo_CGA_25.xls", DownloadContentType.Excel)

        Me.Cursor = Cursors.Default

    End Sub

#End Region

End Class
