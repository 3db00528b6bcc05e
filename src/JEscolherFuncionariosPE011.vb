' Presents a dialog that lists staff for the user to tick and to choose who signs, then hands the
' choice to the caller through the PodeImprimir event. PopulateForm must be called first: it
' stores the employee to preselect and fills the grid and the responsible combo while Inicio keeps
' the checkbox handlers idle. The checkbox handlers refill the grid through PreencheFuncionarios.
' btImprimir checks that at least one row is ticked and a responsible is chosen, closes the form
' and raises the event with the collected ids and names, the responsible's type and name, the
' declaration text and the group option.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common

Partial Public Class JEscolherFuncionariosPE011
    Inherits InovarMais.Core.Web.FormBase
    ''' <summary>
    ''' The dictionary maps each ticked row's PK_Pessoal to its Nome.
    ''' </summary>
    Public Event PodeImprimir(L As Dictionary(Of Integer, String), TipoOrgaoGestao As String, NomeOrgaoGestao As String, TextoDeclaracao As String, IncluirGrupoDocencia As Boolean)

    Dim ServicoPessoal As New InovarServices.Pessoal.PessoalService()

    ''' <summary>
    ''' Starts True so handlers fired by building or filling controls before PopulateForm finishes
    ''' do nothing.
    ''' </summary>
    Private Inicio As Boolean = True   '### NÃO ALTERAR###
    Private _idFuncionario As Integer = 0


#Region "Form Functions"
    ''' <summary>
    ''' Each row's ID is the organ type text and its display text is that type followed by the
    ''' person's name in parentheses. btImprimir depends on this format to recover the name.
    ''' </summary>
    Private Sub PreencheComboResponsavel()

        Dim ServicoGlobal As New InovarServices.GLOBAL_.UtilService()

        Dim dt As New DataTable()
        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        'Poderá Ser:

        'EXECUTIVO
        '=========
        'PRESIDENTE CONSELHO EXECUTIVO/ DIRETOR

        'ADMINISTRATIVO
        '==============
        '"ADJUNTO DIREÇÃO ADMINISTRATIVA" em caso de delegação
        'DELEGADO DE SECÇÃO NO CASO DOS AGRUPAMENTOS de ESCOLAS

        'TESOUREIRO
        '=========
        ' O nome do tesoureiro

        dt.Rows.Add(UserHelper.EscolaNomeTipoOrgaoExecutivo, UserHelper.EscolaNomeTipoOrgaoExecutivo & " (" & UserHelper.EscolaNomePresidente & ")")
        dt.Rows.Add(UserHelper.EscolaNomeTipoOrgaoAdministrativo, UserHelper.EscolaNomeTipoOrgaoAdministrativo & " (" & UserHelper.EscolaNomeDoAdministrativo & ")")
        dt.Rows.Add("Tesoureiro", "Tesoureiro (" & UserHelper.EscolaNomeDoTesoureiro & ")")

        Call Gui.FillCombo(CmbResponsavel, dt, "Value", "ID")
        ' No entry is preselected, so btImprimir refuses to continue until the user picks one.
        CmbResponsavel.SelectedItem = Nothing
    End Sub

    Private Sub PreencheFuncionarios(Inativos As Boolean)
        Clear(DGListaProfessores)
        Dim pFiltroDocente As Integer = 0

        Dim Lista As New List(Of InovarServices.DALDTOs.DTOListaPessoal)

        'verifica docente
        Select Case (True)
            Case chkPD.Checked
                pFiltroDocente = 1
            Case chkPND.Checked
                pFiltroDocente = 2
        End Select

        ' Cases are tested in order and the first one that is True runs. If the school uses
        ' process management without the vencimentos option and the user is not the responsible,
        ' no branch assigns Lista, so it stays empty and the grid shows no rows.
        Select Case (True)
            Case UserHelper.TipoUtilizadorProgramaAdministrador = False And UserHelper.TipoUtilizadorProgramaInovar = False
                    If UserHelper.EscolaUsaGestaoProcessos Then
                        If UserHelper.EscolaUsaGestaoProcessosVenc Then

                            Lista = ServicoPessoal.DaListaPessoalParaAdministrativo(True, UserHelper.TipoIDUtilizadorProgramaPKPessoal, pFiltroDocente)
                        ElseIf UserHelper.EscolaGestProcVencFKResponsavel = UserHelper.TipoIDUtilizadorProgramaPKPessoal Then
                            Lista = ServicoPessoal.DaListaPessoal(True, pFiltroDocente)
                        End If
                    Else
                        Lista = ServicoPessoal.DaListaPessoal(True, pFiltroDocente)
                    End If

            ' This case is reached only when the user is an administrator or an Inovar user. It
            ' loads just the user's own record.
            Case UserHelper.TipoUtilizadorProgramaProfessor, UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente
                    Lista = ServicoPessoal.DaListaPessoalSoUmFuncionario(UserHelper.TipoIDUtilizadorProgramaPKPessoal)

            Case chkPD.Checked
                    Lista = ServicoPessoal.DaListaPessoal(True, pFiltroDocente)

            Case chkPND.Checked
                    Lista = ServicoPessoal.DaListaPessoal(True, pFiltroDocente)
            Case Else
                    Lista = ServicoPessoal.DaListaPessoal(True, pFiltroDocente)
        End Select

        Dim isSelect As Boolean
        For Each D In Lista
            ' Pre-ticks the print cell of the row for the employee passed to PopulateForm.
            isSelect = D.PK_Pessoal = _idFuncionario
            DGListaProfessores.Rows.Add(D.NumProcesso, D.Nome, D.Docente, isSelect)
            ' The DTO kept in Tag is what the selection loop and btImprimir read back.
            LastRow(DGListaProfessores).Tag = D
        Next

        ' The sub exits at the first row matching _idFuncionario, so the name sort below runs only
        ' when no row matches.
        If (DGListaProfessores.Rows.Count) Then
            For Each F As DataGridViewRow In DGListaProfessores.Rows
                If (DirectCast(F.Tag, InovarServices.DALDTOs.DTOListaPessoal).PK_Pessoal = _idFuncionario) Then
                    MoveRowAndSelect(DGListaProfessores, F.Index, 0)
                    Exit Sub
                End If

            Next
        End If

        DGListaProfessores.Sort(DGListaProfessores.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)
    End Sub


    Public Sub PopulateForm(IDFuncionario As Integer)
        Cursor = Cursors.WaitCursor

        ' Suppresses the checkbox handlers while both controls are filled.
        Inicio = True
        _idFuncionario = IDFuncionario

        Call PreencheFuncionarios(False)
        Call PreencheComboResponsavel()

        Inicio = False
        Cursor = Cursors.Default

    End Sub

#End Region

#Region "Page Events"

    Private Sub chkPD_Click(sender As Object, e As EventArgs) Handles chkPD.Click
        If Inicio Then Exit Sub

        If chkPD.Checked = True Then chkPND.Checked = False
        Call PreencheFuncionarios(chkInativo.Checked)
    End Sub

    Private Sub chkPND_Click(sender As Object, e As EventArgs) Handles chkPND.Click
        If Inicio Then Exit Sub

        If chkPND.Checked = True Then chkPD.Checked = False
        Call PreencheFuncionarios(chkInativo.Checked)
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click

        Dim LstFuncionarios As New Dictionary(Of Integer, String)

        For Each itm As DataGridViewRow In DGListaProfessores.Rows
            ' Rows whose print cell is not True are skipped.
            If Not itm.Cells(dgtImprimir.Name).Value Then
                Continue For

            End If

            Dim DTO As InovarServices.DALDTOs.DTOListaPessoal = DirectCast(itm.Tag, InovarServices.DALDTOs.DTOListaPessoal)
            ' Dictionary.Add throws if the same PK_Pessoal appears in two ticked rows.
            LstFuncionarios.Add(DTO.PK_Pessoal, DTO.Nome)

        Next

        If (LstFuncionarios.Count = 0) Then
            MostraMessageBox("Impressões", "Não selecionou nenhum Funcionário/Docente")
            Exit Sub

        End If


        If CmbResponsavel.SelectedItem Is Nothing Then
            MostraMessageBox("Impressões", "Não indicou o responsável")
            Exit Sub
        End If

        Dim TipoOrgaoGestao As String
        Dim NomeOrgaoGestao As String

        TipoOrgaoGestao = CStr(CmbResponsavel.SelectedValue)
        ' Strips the type and the parentheses from the display text. For example, "Tesoureiro (X)"
        ' becomes " (X)", then "X)", then "X". Any of these sequences inside the name itself are
        ' removed as well.
        NomeOrgaoGestao = Replace(Replace(Replace(CmbResponsavel.GetItemText(CmbResponsavel.SelectedItem), TipoOrgaoGestao, ""), " (", ""), ")", "")


        Dispose()
        Close()

        RaiseEvent PodeImprimir(LstFuncionarios, TipoOrgaoGestao, NomeOrgaoGestao, txtDeclaracao.Text, chkGrupo.Checked)


    End Sub

    ''' <summary>
    ''' Sets every row's print cell to match the "all" box.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If Inicio Then Exit Sub

        For Each itm As DataGridViewRow In DGListaProfessores.Rows
            itm.Cells(dgtImprimir.Name).Value = chkTodos.Checked

        Next
    End Sub

    Private Sub chkInativo_Click(sender As Object, e As EventArgs) Handles chkInativo.Click
        If Inicio Then Exit Sub
        ' Reloads the list with the current state of the inactive filter.
        Call PreencheFuncionarios(chkInativo.Checked)
    End Sub

#End Region

End Class
