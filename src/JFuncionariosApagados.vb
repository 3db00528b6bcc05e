' Lists deleted staff records in a grid and lets the user reactivate the checked ones.
' PopulateForm fills the grid and tags each row with its DTO. The OK button asks for confirmation,
' and on yes ReativaPessoal reads the tags of the checked rows, undeletes each record by primary
' key, then drops those rows from the grid.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Public Class JFuncionariosApagados
    Inherits FormBase

    Dim sPessoal As New PessoalServiceNew

    Private Sub PreencheFuncionariosApagados()
        ' Clears the grid first so repeated calls don't duplicate rows.
        DGListaProfessores.Clear()

        Dim lista As List(Of DTODadosFuncIdentificacao) = sPessoal.GetListaPessoalApagado()

        For Each i In lista
            DGListaProfessores.Rows.Add(i.NumProc, i.Nome, i.Docente, i.Observacoes, False)
            ' Keeping the DTO on the row lets ReativaPessoal recover PK_Pessoal from a checked
            ' row.
            DGListaProfessores.LastRow.Tag = i
        Next
    End Sub

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor

        PreencheFuncionariosApagados()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        Dim dlg As MyYesOrNoMessageBox = New MyYesOrNoMessageBox()
        dlg.TituloMensagem = "Reativar"
        dlg.ConteudoMensagem = "Reativar Funcionários/Docentes selecionados ?"
        ' Reactivation runs only if the user clicks yes; otherwise nothing changes.
        AddHandler dlg.BotaoSimClicked, AddressOf Me.ReativaPessoal
        dlg.[ShowDialog]()
    End Sub

    Private Sub ReativaPessoal()
        Dim pkList As List(Of Integer) = New List(Of Integer)
        ' Rows are removed after the loop, since removing them while enumerating Rows would change
        ' the collection being iterated.
        Dim list2Remove As List(Of DataGridViewRow) = New List(Of DataGridViewRow)
        For Each r As DataGridViewRow In Me.DGListaProfessores.Rows
            If CBool(r.Cells(Me.dgtExpImp.Name).Value) Then
                Dim reg = CType(r.Tag, DTODadosFuncIdentificacao)
                pkList.Add(reg.PK_Pessoal)
                list2Remove.Add(r)
            End If
        Next
        If (pkList.Count = 0) Then
            Utils.MostraMessageBox("Aviso", "Não selecionou nenhum Funcionário/Docente")
            Exit Sub
        End If
        Dim pServ As AuxiliosService = New AuxiliosService
        For Each l In pkList
            pServ.UnDeleteProcessoPeloPK(l, UserHelper.LogUtilizadorIP)
        Next

        For Each r In list2Remove
            ' Rows leave the grid only after every undelete call has returned; an exception midway
            ' leaves the grid as it was.
            Me.DGListaProfessores.Rows.Remove(r)
        Next

    End Sub

End Class
