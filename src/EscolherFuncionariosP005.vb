' Shows staff in a grid so the user can tick people for a printed report, then hands their primary
' keys back through the PodeImprimir event. PopulateForm stores the employee to preselect and the
' P007/P020 filters, looks up the user's "Pessoal" access profile, and fills the grid through
' PreencheFuncionarios. The checkbox handlers later refill or re-tick the grid, but only once
' Inicio is False. The print button closes the form before raising the event with the ticked ids
' and the option checkboxes.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarMais.Utilizadores

Public Class EscolherFuncionariosP005
    Inherits InovarMais.Core.Web.FormBase
    Public Event PodeImprimir(L As List(Of Int32), MostraProcesso As Boolean, ImpExcel As Boolean, P005IncluirAcoesFormacao As Boolean)

    Dim ServicoPessoal As New InovarServices.Pessoal.PessoalService()
    ''' <summary>
    ''' True while PopulateForm runs, so the checkbox handlers ignore events fired during setup.
    ''' </summary>
    Dim Inicio As Boolean = True
    ''' <summary>
    ''' The row with this primary key starts ticked and is moved to the top of the grid.
    ''' </summary>
    Dim _idFuncionario As Integer
    ''' <summary>
    ''' When set, PreencheFuncionarios skips rows whose Docente is "N", so only teaching staff
    ''' remain.
    ''' </summary>
    Dim _MapaP007 As Boolean = False
    ''' <summary>
    ''' When set, PreencheFuncionarios skips rows whose Docente is "S", so only non-teaching staff
    ''' remain.
    ''' </summary>
    Dim _MapaP020 As Boolean = False
    ''' <summary>
    ''' Read only when an administrative user's restricted list comes back empty.
    ''' </summary>
    Dim _confp As DALDTOs.configuracaodeAcesso = Nothing

    Private Sub PreencheFuncionarios()
        DGListaProfessores.Clear()
        Dim idparam As Integer = 0
        Dim _bEstaAtivo = Not (chkNaoAtivos.Checked)
        Dim listaPessoal As New List(Of DALDTOs.DTOListaPessoal)
        ' The first true case wins, so chkPD gives 1, chkPND gives 2, and neither gives 0.
        Select Case True
            Case chkPD.Checked
                idparam = 1
            Case chkPND.Checked
                idparam = 2
        End Select
        ' Each case expression is compared with True and the first match runs, so professors and
        ' non-teaching auxiliaries only ever see their own record.
        Select Case True
            Case UserHelper.TipoUtilizadorProgramaProfessor, UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente
                ' ir buscar apenas o pessoal na base de dados
                listaPessoal = ServicoPessoal.DaListaPessoalSoUmFuncionario(UserHelper.TipoIDUtilizadorProgramaPKPessoal)
            ' Reached by users who are neither administrators nor Inovar users and not caught by
            ' the case above.
            Case Not UserHelper.TipoUtilizadorProgramaAdministrador And Not UserHelper.TipoUtilizadorProgramaInovar
                'ir buscar o pessoal consoante se o utilizador é administrativo e se tem ou não PND
                If UserHelper.EscolaUsaGestaoProcessos Then
                    If UserHelper.EscolaUsaGestaoProcessosVenc Then
                        listaPessoal = ServicoPessoal.DaListaPessoalParaAdministrativo(_bEstaAtivo, UserHelper.TipoIDUtilizadorProgramaPKPessoal, idparam)
                    Else
                        listaPessoal = ServicoPessoal.DaListaPessoalParaAdministrativo(_bEstaAtivo, UserHelper.TipoIDUtilizadorProgramaPKPessoal, idparam)
                    End If
                Else
                    listaPessoal = ServicoPessoal.DaListaPessoal(_bEstaAtivo, idparam)
                End If
                ' If the restricted list is empty and the user is not a services user, any create,
                ' edit, delete or full access right on Pessoal falls back to the general list.
                If listaPessoal.Count = 0 Then
                    If Not UserHelper.TipoUtilizadorProgramaServicos Then
                        If _confp.AcessoTotal OrElse _confp.PApagar OrElse _confp.PCriar OrElse _confp.PEditar Then
                            listaPessoal = ServicoPessoal.DaListaPessoal(_bEstaAtivo, idparam)
                        End If
                    End If
                End If
            Case Else
                If chkPD.Checked Then
                    listaPessoal = ServicoPessoal.DaListaPessoal(_bEstaAtivo, idparam)
                ElseIf chkPND.Checked Then
                    listaPessoal = ServicoPessoal.DaListaPessoal(_bEstaAtivo, idparam)
                Else
                    listaPessoal = ServicoPessoal.DaListaPessoal(_bEstaAtivo, idparam)
                End If
        End Select
        For Each c As DALDTOs.DTOListaPessoal In listaPessoal

            ' The preselected employee's print checkbox starts ticked.
            Dim bEstaOFuncionario As Boolean = c.PK_Pessoal = _idFuncionario
            If _MapaP007 Then
                If c.Docente = "N" Then
                    Continue For
                End If
            End If
            If _MapaP020 Then
                If c.Docente = "S" Then
                    Continue For
                End If
            End If
            ' The fourth column (index 3) is the print checkbox that btImprimir_Click reads.
            DGListaProfessores.Rows.Add(c.NumProcesso, c.Nome, c.Docente, bEstaOFuncionario)
            ' The DTO is kept in the row so later code can read PK_Pessoal without a lookup.
            LastRow(DGListaProfessores).Tag = c
        Next

        ' A nonzero row count converts to True.
        If DGListaProfessores.Rows.Count Then
            For Each r As DataGridViewRow In DGListaProfessores.Rows
                Dim p As DALDTOs.DTOListaPessoal = r.Tag
                If p.PK_Pessoal = _idFuncionario Then
                    ' Exit Sub skips the name sort, so rows are sorted by name only when the
                    ' preselected employee is not in the grid.
                    DGListaProfessores.MoveRowAndSelect(r.Index, 0)
                    Exit Sub
                End If
            Next
        End If
        DGListaProfessores.Sort(DGListaProfessores.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    Public Sub PopulateForm(IdFuncionario As Integer, MapaP007 As Boolean, MapaP020 As Boolean, MostraProcesso As Boolean, MostraExcel As Boolean, P005MostraAcoesFormacao As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        _idFuncionario = IdFuncionario
        _MapaP007 = MapaP007
        _MapaP020 = MapaP020
        ' These maps already fix the teaching type, so the PD and PND filters are hidden.
        If _MapaP007 OrElse _MapaP020 Then
            chkPD.Visible = False
            chkPND.Visible = False
        End If
        chkProcesso.Visible = MostraProcesso
        chkExcel.Visible = MostraExcel
        chkFormacoes.Visible = P005MostraAcoesFormacao

        If Not UserHelper.TipoUtilizadorProgramaInovar Then
            ' Find returns the first profile whose parent menu and submenu are both "Pessoal", or
            ' Nothing.
            _confp = UserHelper.LPerfis_Acesso_.Find(Function(x As DALDTOs.configuracaodeAcesso) x.DescMenuPai = "Pessoal" AndAlso x.DescSubMenu = "Pessoal")
            PreencheFuncionarios()
            Inicio = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Unticking the other box keeps at most one of PD and PND checked before the refill.
    ''' </summary>
    Private Sub chkPD_Click(sender As Object, e As EventArgs) Handles chkPD.Click
        If Not inicio Then
            If chkPD.Checked Then
                chkPND.Checked = False

            End If
            PreencheFuncionarios()

        End If
    End Sub

    Private Sub chkPND_Click(sender As Object, e As EventArgs) Handles chkPND.Click
        If Not inicio Then
            If chkPND.Checked Then
                chkPD.Checked = False
            End If
            PreencheFuncionarios()
        End If
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        Dim L As New List(Of Int32)
        For Each r As DataGridViewRow In DGListaProfessores.Rows
            ' A cell whose value is Nothing converts to False and is not printed.
            If CBool(r.Cells(3).Value) Then
                Dim _pessoa As DALDTOs.DTOListaPessoal = DirectCast(r.Tag(), DALDTOs.DTOListaPessoal)
                L.Add(_pessoa.PK_Pessoal)
            End If
        Next
        ' With nothing ticked, the form stays open after the message.
        If L.Count = 0 Then
            Utils.MostraMessageBox("Impressões", "Não selecionou nenhum Funcionário/Docente")
            Exit Sub
        End If
        Me.Dispose()
        Me.Close()
        ' The event is raised after the form closes, and the handler receives the three option
        ' states as arguments.
        RaiseEvent PodeImprimir(L, chkProcesso.Checked, chkExcel.Checked, chkFormacoes.Checked)
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If Not inicio Then
            For Each r As DataGridViewRow In DGListaProfessores.Rows
                ' Sets every visible row's print cell to match chkTodos.
                r.Cells(dgtImprimir.Name).Value = chkTodos.Checked
            Next
        End If
    End Sub

    Private Sub chkNaoAtivos_Click(sender As Object, e As EventArgs) Handles chkNaoAtivos.Click
        If Not inicio Then
            PreencheFuncionarios()
        End If
    End Sub
End Class
