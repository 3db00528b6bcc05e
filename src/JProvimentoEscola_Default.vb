' Fills one combo box with the schools of the user's municipality and hands the chosen value to
' the caller. PopulateForm must run first: it picks the provimento list or the plain school list,
' and either way it binds a fresh table and leaves nothing selected. On save, the form raises
' Gravou with the selected value and then closes and disposes itself.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports InovarServices
Imports InovarDal

Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports System.Linq

Public Class JProvimentoEscola_Default
    Inherits InovarMais.Core.Web.FormBase

#Region "Declarações"
    Public Event Gravou(ByVal PK As String)
    Dim ServicoComboBox As New GLOBAL_.ComboBoxService
#End Region

#Region "Fill"
    Public Sub PopulateForm(ByVal Provimento As Boolean)

        Me.Cursor = Cursors.WaitCursor
        If Provimento = True Then
            FillProvimentos()
        Else
            FillEscola()
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FillProvimentos()
        Dim dt As New DataTable

        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        ' This placeholder row exists only in the provimento list, so choosing "--" passes the
        ' save check and raises Gravou with "0#0".
        dt.Rows.Add("0#0", "--")
        dt.AcceptChanges()

        Dim ListaProv As List(Of DALDTOs.DTOEscolas) = ServicoComboBox.DaListaEscolasProvimento(UserHelper.EscolaIDConcelhoEscola)
        ListaProv.Sort(New DALDTOs.ComparadorDTOEscolas)

        If UserHelper.EscolaEscolaContinente Then
            For Each prov As DALDTOs.DTOEscolas In ListaProv
                dt.Rows.Add(prov.PK_Escola & "#" & prov.CodEscola, prov.Nome)
                dt.AcceptChanges()
            Next
        Else
            For Each prov As DALDTOs.DTOEscolas In ListaProv
                Dim strResto As String = ""
                Dim concelho As String = ""
                ' For a name like "Escola X (Lisboa)", InStr finds " (" at 9, so Mid takes
                ' "(Lisboa)" and the display becomes "(Lisboa) Escola X ". If there is no " (",
                ' InStr gives 0, so the whole name is moved and only a trailing space follows it.
                concelho = Mid(prov.Nome, InStr(prov.Nome, " (", CompareMethod.Text) + 1, Len(prov.Nome))
                strResto = Replace(prov.Nome, concelho, "")
                dt.Rows.Add(prov.PK_Escola & "#" & prov.CodEscola, concelho & " " & strResto)
                dt.AcceptChanges()
            Next
        End If

        CmbDefault.DataSource = dt.DefaultView
        CmbDefault.DisplayMember = "Descricao"
        CmbDefault.ValueMember = "ID"
        ' Clearing the selection makes SelectedItem Nothing until the user picks, which is what
        ' the save check relies on.
        CmbDefault.SelectedIndex = -1
    End Sub

    Private Sub FillEscola()
        Dim dt As New DataTable

        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        For Each escola In (From x In ServicoComboBox.DaListaEscolasProvimento(UserHelper.EscolaIDConcelhoEscola) Order By x.Nome)
            ' Values here join the two codes with "##", unlike the "#" used in the provimento
            ' list.
            dt.Rows.Add(escola.PK_Escola & "##" & escola.CodEscola, escola.Nome)
            dt.AcceptChanges()
        Next

        CmbDefault.DataSource = dt.DefaultView
        CmbDefault.DisplayMember = "Descricao"
        CmbDefault.ValueMember = "ID"
        CmbDefault.SelectedIndex = -1
    End Sub

#End Region

#Region "Gravar"
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        If CmbDefault.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Erro", "Não indicou nenhum valor")
            Exit Sub
        End If

        ' The event is raised before Close and Dispose, so handlers run while the form still
        ' exists.
        RaiseEvent Gravou(CmbDefault.SelectedValue)
        Me.Close()
        Me.Dispose()
    End Sub

#End Region

End Class
