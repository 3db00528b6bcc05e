' A form that copies staff role assignments (cargos) from the previous school year into the
' current one. PopulateForm works out both year labels and fills the role combo. Picking a role
' loads a grid of last year's holders, leaving out anyone who already holds that role this year.
' The user ticks rows and edits hours and reductions, and the save button validates them into
' _LdtoGravar. After confirmation, a background task hands _LdtoGravar to the service, and a
' callback reloads the grid. The Inicio flag keeps the event handlers quiet while controls are
' being filled.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Common.Gateways
Imports Gizmox.WebGUI.Common.Interfaces
Imports InovarServices.Pessoal
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarMais.Core.Ext
Imports InovarDal.Funcoes

Public Class JMigrarCargos
    Inherits FormBase

    Private sPessoal As New PessoalService
    Private sPessoalNew As New PessoalServiceNew

    ''' <summary>
    ''' When nonzero, the combo lists only this person's previous-year roles and the grid pre-ticks
    ''' and selects their row; zero means every role of the previous year.
    ''' </summary>
    Private _PKPessoal As Integer = 0
    Private _UtilizadorLOG As String = ""
    ''' <summary>
    ''' True while controls are being filled, so the combo and checkbox handlers exit early instead
    ''' of loading the grid.
    ''' </summary>
    Private Inicio As Boolean = True

    Private _AnoLetivoAtual As Integer = 0
    Private _AnoLetivoAnteriorTexto As String = ""
    Private _AnoLetivoAtualTexto As String = ""

    ''' <summary>
    ''' Rebuilt on each save click and read later by CriaCargos on the background task, so it must
    ''' not change between confirmation and migration.
    ''' </summary>
    Private _LdtoGravar As List(Of DTOPessoalCargos) = New List(Of DTOPessoalCargos)

    Public Sub PopulateForm(ByVal FKPessoal As Integer, ByVal AnoLetivoAtual As Integer)

        Inicio = True
        _Gravou = False

        ' Strings.Left caps the log tag at 50 characters.
        _UtilizadorLOG = Strings.Left("Mig. Cargos » " & UserHelper.LogUtilizadorIP, 50)
        _PKPessoal = FKPessoal

        _AnoLetivoAtual = AnoLetivoAtual
        ' For AnoLetivoAtual 2023 this gives "2022/23", and the next line gives "2023/24"; the
        ' texts are compared with Ano_Lectivo and passed to the service, so the format must match.
        _AnoLetivoAnteriorTexto = CStr(_AnoLetivoAtual - 1) & "/" & Microsoft.VisualBasic.Right(CStr(_AnoLetivoAtual), 2)
        _AnoLetivoAtualTexto = CStr(_AnoLetivoAtual) & "/" & Microsoft.VisualBasic.Right(CStr(_AnoLetivoAtual + 1), 2)

        lblAno1.Text = _AnoLetivoAnteriorTexto
        lblAno2.Text = _AnoLetivoAtualTexto

        PreencheComboCargos(FKPessoal)

        Inicio = False

        ' Runs after Inicio is cleared, so the selection handler is not suppressed and can load
        ' the grid for a lone role.
        If cmbCargos.Items.Count = 1 Then cmbCargos.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Value is the role id and display is "(code) name". Person zero lists all roles of the
    ''' previous year; otherwise it lists that person's roles whose Ano_Lectivo equals the
    ''' previous-year text.
    ''' </summary>
    Private Sub PreencheComboCargos(ByVal FKPessoal As Integer)

        cmbCargos.DataSource = Nothing
        cmbCargos.Items.Clear()
        Dim t As New DataTable
        t.Columns.Add("ID", GetType(Integer))
        t.Columns.Add("Valor", GetType(String))

        t.AcceptChanges()

        If FKPessoal = 0 Then
            For Each Obj As DTOCargosDocente In sPessoalNew.GetListaCargosDoAno(_AnoLetivoAnteriorTexto)
                t.Rows.Add(Obj.PKCargoSitucaoPD, "(" & Obj.CodCargo & ") " & Obj.CargoSituacao)
            Next
        Else
            For Each Obj As DTOPessoalCargos In sPessoal.DaListaPessoalCargos(FKPessoal)
                If Obj.Ano_Lectivo = _AnoLetivoAnteriorTexto Then t.Rows.Add(Obj.FK_Cargo, "(" & Obj.Cod_Cargo & ") " & Obj.Nome_Cargo)
            Next
        End If

        t.AcceptChanges()

        Gui.FillCombo(cmbCargos, t, "Valor", "ID")
        ' Sentinel for the last loaded role id, so the first real selection always differs and
        ' triggers a grid load.
        cmbCargos.Tag = -1000
        cmbCargos.SelectedItem = Nothing

    End Sub
    Private Sub PreencheGrid()
        Me.Cursor = Cursors.WaitCursor

        DGPessoal.Clear()

        If cmbCargos.SelectedItem Is Nothing Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim _PkCargo As Integer = CInt(cmbCargos.SelectedValue)

        Dim LdtoPessoalCargos As List(Of DTOPessoalCargos) = sPessoalNew.GetListaPessoalCargosDoAno(_AnoLetivoAnteriorTexto, _PkCargo)

        'Verifica se já existe o cargo no ano letivo
        Dim _jaExisteCargo As List(Of Integer) = sPessoalNew.CheckCargoJaExisteAnoLetivoPessoal(LdtoPessoalCargos.Select(Function(x) x.FK_Pessoal).Distinct.ToList, _PkCargo, _AnoLetivoAtualTexto)

        For Each dtoPC As DTOPessoalCargos In LdtoPessoalCargos
            'Não mostras os docentes já com o cargo atribuido no ano letivo atual
            If _jaExisteCargo.Contains(dtoPC.FK_Pessoal) Then Continue For

            Dim _selecionado As Boolean = False

            If dtoPC.FK_Pessoal = _PKPessoal Then
                _selecionado = True
            End If

            ' Hours and reduction are added twice, so the editable new-year cells start as a copy
            ' of last year's figures; the last value is the Processar tick.
            DGPessoal.Rows.Add(dtoPC.Ano_Civil, dtoPC.Ano_Lectivo, dtoPC.Num_Horas, dtoPC.Reducao_CL, dtoPC.Num_Horas, dtoPC.Reducao_CL, _selecionado)

            ' The DTO kept in Tag is the object later edited and sent to the service on save.
            DGPessoal.LastRow.Tag = dtoPC
        Next

        'Posiciona o item do do docente corrente
        If DGPessoal.Rows.Count <> 0 AndAlso _PKPessoal <> 0 Then
            For Each myGridRow As DataGridViewRow In DGPessoal.Rows
                If DirectCast(myGridRow.Tag, DTOPessoalCargos).FK_Pessoal = _PKPessoal Then
                    DGPessoal.MoveRowAndSelect(myGridRow.Index, 0)
                    Exit For
                End If
            Next
        End If

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If Inicio Then Exit Sub

        For Each myGridRow As DataGridViewRow In DGPessoal.Rows
            myGridRow.Cells(dgtchkProcessar.Name).Value = chkTodos.Checked
        Next
    End Sub
    ''' <summary>
    ''' Non-numeric cells count as zero. One ticked row with both values zero aborts the whole save.
    ''' Accepted rows have their DTO updated in place with the edited figures.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click

        _LdtoGravar.Clear()

        If DGPessoal.Rows.Count = 0 Then Exit Sub

        For Each myGridRow As DataGridViewRow In DGPessoal.Rows
            If CBool(myGridRow.Cells(dgtchkProcessar.Name).Value) Then

                Dim objCargo As DTOPessoalCargos = DirectCast(myGridRow.Tag, DTOPessoalCargos)
                Dim NumHoras As Double = 0
                Dim Reducao As Double = 0

                If IsNumeric(myGridRow.Cells(dgtNumHorasAno2.Name).Value) Then NumHoras = CDbl(myGridRow.Cells(dgtNumHorasAno2.Name).Value)
                If IsNumeric(myGridRow.Cells(dgtReducaoAno2.Name).Value) Then Reducao = CDbl(myGridRow.Cells(dgtReducaoAno2.Name).Value)

                ' A row with hours "" and reduction "0" ends with both at 0 and stops here;
                ' _LdtoGravar stays partly filled until the next click clears it.
                If NumHoras = 0 AndAlso Reducao = 0 Then
                    Utils.MostraMessageBox("Validação", "Registo inválido para o(a) docente '" & objCargo.Ano_Lectivo & "'")
                    Exit Sub
                End If

                objCargo.Num_Horas = NumHoras
                objCargo.Reducao_CL = Reducao

                _LdtoGravar.Add(objCargo)
            End If
        Next

        'Não existem registos a gravar
        If _LdtoGravar.Count = 0 Then
            Utils.MostraMessageBox("Validação", "Não indicou nenhum docente a Processar")
            Exit Sub
        End If

        Dim _msgConfirma As New MyYesOrNoMessageBox
        _msgConfirma.TituloMensagem = "Cargos"
        _msgConfirma.ConteudoMensagem = "Criar cargos para o ano letivo " & _AnoLetivoAtualTexto & ", do(s) docente(s) assinalado(s) ?"

        ' Migration starts only if the user answers yes.
        AddHandler _msgConfirma.BotaoSimClicked, AddressOf Ok

        _msgConfirma.ShowDialog()
    End Sub
    Private Sub Ok()
        Me.Cursor = Cursors.WaitCursor

        StartAsyncTask(AddressOf CriaCargos, AddressOf MostraResultado, 6000, "", Nothing)

        Me.Cursor = Cursors.Default
    End Sub
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' Exceptions are turned into text rather than raised, and Finally marks the task finished on
    ''' success and on failure alike.
    ''' </summary>
    Private Sub CriaCargos()
        _ErroBarraProgresso = ""

        Try
            ' The role id is read from the combo at run time, not stored when the save was
            ' confirmed.
            sPessoalNew.MigrateCargosDocentesAnoLetivo(_LdtoGravar, CInt(cmbCargos.SelectedValue), _AnoLetivoAtual, _AnoLetivoAtualTexto, _UtilizadorLOG)

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            SetAsyncTaskAsFinished()
        End Try
    End Sub
    ''' <summary>
    ''' On success, the reload drops the migrated people, because they now hold the role in the
    ''' current year.
    ''' </summary>
    Private Sub MostraResultado()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            _Gravou = True
            PreencheGrid()
        End If
    End Sub
    Private Sub cmbCargos_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbCargos.SelectedValueChanged
        If Inicio Then Exit Sub

        If cmbCargos.SelectedItem Is Nothing Then Exit Sub

        ' Comparing with Tag avoids reloading the grid when the same role is selected again.
        If CInt(cmbCargos.SelectedValue) <> CInt(cmbCargos.Tag) Then
            cmbCargos.Tag = CInt(cmbCargos.SelectedValue)

            PreencheGrid()
        End If
    End Sub
    Private Sub btTodos_Click(sender As Object, e As EventArgs) Handles btTodos.Click

        Dim _msgConfirma As New MyYesOrNoMessageBox
        _msgConfirma.TituloMensagem = "Cargos"
        _msgConfirma.ConteudoMensagem = "Mostrar todos os cargos de " & _AnoLetivoAnteriorTexto & " ?"

        AddHandler _msgConfirma.BotaoSimClicked, AddressOf FillTodosCargos

        _msgConfirma.ShowDialog()

    End Sub
    ''' <summary>
    ''' Clears the person so the combo lists all roles. Inicio is raised while refilling, and the
    ''' grid is emptied until a new role is picked.
    ''' </summary>
    Private Sub FillTodosCargos()
        Me.Cursor = Cursors.WaitCursor

        _PKPessoal = 0
        Inicio = True

        PreencheComboCargos(0)

        DGPessoal.Clear()

        Inicio = False

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub DGPessoal_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DGPessoal.CellBeginEdit
    End Sub
    ''' <summary>
    ''' Skips the header row and read-only grids or rows, then rewrites the two editable number
    ''' cells with Utils.CDoublePontosParaVirgula, which the save step reads back with IsNumeric and
    ''' CDbl.
    ''' </summary>
    Private Sub DGPessoal_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DGPessoal.CellValidated
        If (e.RowIndex = -1) Or (DGPessoal.ReadOnly) Then
            Exit Sub
        End If

        If DGPessoal.Rows(e.RowIndex).ReadOnly Then
            Exit Sub
        End If

        With DGPessoal.Rows(e.RowIndex)
            Select Case e.ColumnIndex

                Case dgtNumHorasAno2.Index
                    .Cells(dgtNumHorasAno2.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtNumHorasAno2.Index).Value)))

                Case dgtReducaoAno2.Index
                    .Cells(dgtReducaoAno2.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtReducaoAno2.Index).Value)))
            End Select
        End With
    End Sub
    '######################################################################################IDEAIS
#Region "IDEAIS"
    Public Event GravouDados()

    ''' <summary>
    ''' Set only after a successful migration; PopulateForm resets it.
    ''' </summary>
    Private _Gravou As Boolean = False

    ''' <summary>
    ''' The event is raised once on close if any migration succeeded since the form was populated.
    ''' </summary>
    Private Sub JMigrarCargos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If _Gravou Then RaiseEvent GravouDados()
    End Sub
#End Region

End Class
