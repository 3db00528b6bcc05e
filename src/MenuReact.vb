' Loads the eixo records of the current school into a combo box and, once one is picked, fills the
' employees child control and shows the tab control on that tab. After that, switching to the
' hours or FSE03 tab fills that tab's child control with the selected eixo ID. The Inicio flag
' mutes both event handlers while PopulateForm fills the combo, so selections only take effect
' after PopulateForm has finished.
Imports Pessoal.LibPessoal
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices

Public Class MenuReact
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

    ''' <summary>
    ''' Starts True so that events raised before the first PopulateForm are ignored.
    ''' </summary>
    Dim Inicio As Boolean = True

    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Exportação Dados » React"
        End Get
    End Property

    Public Sub PopulateForm()

        ' Binding the combo raises SelectedValueChanged, which must not load the child controls
        ' yet.
        Inicio = True

        Me.FillEixos()

        Inicio = False

    End Sub

    Private Sub TabP_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles TabP.SelectedIndexChanged

        If Inicio Then Return

        Dim NomeAba As String = TabP.SelectedItem.Name

        ' Only these two tabs load on selection; the employees tab is loaded by the combo handler.
        Select Case NomeAba
            Case TabHoras.Name
                MenuHorasReact1.PopulateForm(Me.cmbEixo.SelectedValue)
            Case TabPVencimentos.Name
                MenuFSE031.PopulateForm(Me.cmbEixo.SelectedValue, Me.cmbEixo.GetItemText(cmbEixo.SelectedItem))
            Case Else

        End Select

    End Sub


    Private Sub FillEixos()
        Dim ReactService As New InovarServices.Pessoal.PessoalReactService
        Dim dt As New DataTable
        ' ID becomes the combo's value member and Value its display text.
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        For Each item In ReactService.GetEixos(UserHelper.IDDaEscola)

            dt.Rows.Add(item._PKReactEixo, item._Descricao)

        Next

        dt.AcceptChanges()

        ' Tag keeps the last loaded ID; the -9999 sentinel makes the first real pick differ from
        ' it.
        cmbEixo.Tag = -9999
        Gui.FillCombo(cmbEixo, dt, "Value", "ID")
        ' Leaves nothing selected, so the user has to choose an eixo.
        cmbEixo.SelectedItem = Nothing
    End Sub

    Private Function DaVisibilidadeTab(nomeMenu As String, nomeSubMenu As String) As Boolean
        ' Picks the access profile entry by parent menu and submenu description and returns its
        ' visibility flag.
        Return UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = nomeMenu AndAlso x.DescSubMenu = nomeSubMenu).Visivel

    End Function


    Private Sub cmbEixo_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbEixo.SelectedValueChanged

        If Inicio Then Return

        If cmbEixo.SelectedItem Is Nothing Then Return

        ' Picking the same ID again, for example Tag 5 and value 5, skips reloading.
        If CInt(Me.cmbEixo.Tag) <> CInt(Me.cmbEixo.SelectedValue) Then

            Me.cmbEixo.Tag = CInt(Me.cmbEixo.SelectedValue)

            MenuFuncionariosReact1.PopulateForm(Me.cmbEixo.SelectedValue)

            Me.TabP.SelectedTab = Me.TabFuncionarios

            ' The tabs stay hidden until an eixo has been chosen.
            Me.TabP.Visible = True

        End If


    End Sub

End Class
