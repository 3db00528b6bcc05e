' Shows one school year's staff in a grid with a checkbox column marking who is assigned to the
' axis passed to PopulateForm, and saves that set. PopulateForm loads the full staff list and the
' stored assignments, and PreencheFuncionarios rebuilds the grid from them using the teaching
' filter. Saving sends the checked ids plus stored assignments hidden by the filter, then reloads
' the form. Dirty warnings are switched off while loading and back on afterwards.
Imports System.Linq
Imports System.Collections.Generic
Imports System.Web

Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms

Imports InovarServices
Imports InovarServices.DAL
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal

Imports InovarMais.Core.Web

Public Class MenuFuncionariosReact
    Inherits UserControlBase

    Private sP As New PessoalReactService
    ''' <summary>
    ''' Full staff list for the year; every grid row comes from here.
    ''' </summary>
    Private _LFunc As New List(Of DTOListaPessoal)
    ''' <summary>
    ''' Stored assignments for the current year and axis; they seed the checkbox and are consulted
    ''' again at save.
    ''' </summary>
    Private _LFuncAfeto As New List(Of DTOPessoalReact)
    ''' <summary>
    ''' Stays True while PopulateForm runs, so the filter click handlers do not rebuild the grid
    ''' mid-load.
    ''' </summary>
    Private Inicio As Boolean = True

    Private dirtyWarning As New WarningOnDirty
    Private _AnoLetivo As Integer = 0
    Private _FKEixo As Integer = 0

    Private Sub PreencheFuncionarios()
        Me.Cursor = Cursors.WaitCursor

        DGFuncionarios.Clear

        For Each f In From x In _LFunc Order By x.Nome
            Dim lAfeto As Boolean = False
            If _LFuncAfeto.Count > 0 Then
                ' A row is pre-checked when any stored assignment has the same staff key.
                lAfeto = _LFuncAfeto.Exists(Function(x) x._FKPessoal = f.PK_Pessoal)
            End If
            ' chkPD keeps only "S" rows and chkPND only "N" rows; with neither checked, every
            ' staff member is shown. Trim lets padded values match.
            If chkPD.Checked Then
                If Not Trim(f.Docente) = "S" Then
                    Continue For
                End If
            End If
            If chkPND.Checked Then
                If Not Trim(f.Docente) = "N" Then
                    Continue For
                End If
            End If
            DGFuncionarios.Rows.Add(f.NumProcesso, f.Docente, f.Nome, lAfeto)
            ' The row's DTO is kept in Tag so the save handler can read its key.
            DGFuncionarios.LastRow.Tag = f
        Next

        DGFuncionarios.Sort(DGFuncionarios.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)

        Me.Cursor = Cursors.Default
    End Sub

    Public Sub PopulateForm(FKEixo As Integer)
        Inicio = True
        ' Dirty tracking is paused so filling the grid is not taken as a user edit.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Me.Cursor = Cursors.WaitCursor
        _FKEixo = FKEixo

        ' The year is the first four characters of the year text; CInt throws if they are not
        ' numeric.
        _AnoLetivo = CInt(Strings.Left(UserHelper.AnoLectivoTexto, 4))

        _LFunc = sP.GetListagemPessoalParaMenu(_AnoLetivo)
        _LFuncAfeto = sP.GetPessoalReact(_AnoLetivo, _FKEixo, False)

        PreencheFuncionarios()

        Me.Cursor = Cursors.Default

        dirtyWarning.SetWarningsToEnableTo(True)

        Inicio = False
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        Dim lFuncsExp As New List(Of Integer)
        Dim lVisiveis As New List(Of Integer)
        For Each f As DataGridViewRow In DGFuncionarios.Rows
            Dim pes As DTOListaPessoal = f.Tag
            lVisiveis.Add(pes.PK_Pessoal)
            ' Rows currently in the grid are read here; staff hidden by the docente filter keep
            ' their stored assignment below.
            If f.Cells(dgtExpImp.Name).Value Then
                lFuncsExp.Add(pes.PK_Pessoal)
            End If
        Next
        For Each a In _LFuncAfeto
            Dim fk As Integer = a._FKPessoal
            ' A hidden staff member's stored assignment is kept only if they are still in this
            ' year's list and not already added, so the list holds no duplicates.
            If Not lVisiveis.Contains(fk) AndAlso Not lFuncsExp.Contains(fk) AndAlso _LFunc.Exists(Function(x) x.PK_Pessoal = fk) Then
                lFuncsExp.Add(fk)
            End If
        Next

        Me.Cursor = Cursors.WaitCursor
        sP.SavePessoalReact_Afeto(_AnoLetivo, _FKEixo, lFuncsExp, UserHelper.LogUtilizadorIP)
        ' Reloading resets the grid and the dirty state to what was just saved.
        PopulateForm(_FKEixo)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkPD_Click(sender As Object, e As EventArgs) Handles chkPD.Click
        If Not Inicio Then
            If chkPD.Checked Then
                ' Unchecking the other box keeps the two filters mutually exclusive.
                chkPND.Checked = False
            End If

            PreencheFuncionarios()
        End If
    End Sub

    Private Sub chkPND_Click(sender As Object, e As EventArgs) Handles chkPND.Click
        If Not Inicio Then
            If chkPND.Checked Then
                chkPD.Checked = False
            End If

            PreencheFuncionarios()
        End If
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        ' Only rows currently shown are changed; hidden staff keep their stored value at save.
        For Each f As DataGridViewRow In DGFuncionarios.Rows
            f.Cells(dgtExpImp.Name).Value = chkTodos.Checked
        Next
    End Sub

    Private Sub MenuFuncionariosReact_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The save button becomes the dirty indicator for changes to any control in this form.
        dirtyWarning.SetWarningControl(btnGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
