Imports InovarMais.Core

''' <summary>
''' Diversos » Utilizadores » Acessos: the menu accesses of each profile (AcessosPerfil, what
''' Variaveis.CarregamentoInfoAcessosPorPerfil reads): create, edit, delete and read-only per screen,
''' saved and loaded again into the session; manual profiles are added and removed here too.
''' </summary>
Public Class AcessoMenus
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' A DropDownList lets the user pick only a profile that PopulateForm loaded. A change of
    ''' selection is what refills the grid.
    ''' </summary>
    Private WithEvents cmbPerfil As New Gizmox.WebGUI.Forms.ComboBox With {.Location = New Point(60, 8), .Width = 220, .DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList}
    Private WithEvents txtNovoPerfil As New Gizmox.WebGUI.Forms.TextBox With {.Location = New Point(300, 8), .Width = 160}
    Private WithEvents btNovoPerfil As New Gizmox.WebGUI.Forms.Button With {.Location = New Point(465, 6), .Width = 90, .Text = "Novo perfil"}
    Private WithEvents btApagarPerfil As New Gizmox.WebGUI.Forms.Button With {.Location = New Point(560, 6), .Width = 100, .Text = "Apagar perfil"}
    Private WithEvents btGravar As New Gizmox.WebGUI.Forms.Button With {.Location = New Point(665, 6), .Width = 80, .Text = "Gravar"}
    ''' <summary>
    ''' With AllowUserToAddRows off, every grid row comes from an existing AcessosPerfil record.
    ''' btGravar_Click can then only update rows by their key and never inserts.
    ''' </summary>
    Private WithEvents DGAcessos As New Gizmox.WebGUI.Forms.DataGridView With {.Location = New Point(0, 38), .AllowUserToAddRows = False,
        .Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom}

    Public Sub New()
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Perfil", .Location = New Point(8, 11), .Width = 50})
        Controls.AddRange({cmbPerfil, txtNovoPerfil, btNovoPerfil, btApagarPerfil, btGravar, DGAcessos})
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        ' The grid fills the control below the 38-pixel button strip, with at least 100 pixels
        ' each way. For example, a control height of 120 gives 100 rather than 82.
        DGAcessos.Size = New Size(Math.Max(100, Width), Math.Max(100, Height - 38))
    End Sub

    Public Sub PopulateForm()
        ' The profiles come as key/value pairs of id and name. They are copied into an ID/Nome
        ' table so FillCombo can show Nome and return ID as SelectedValue.
        Dim perfis = New InovarServices.DALDTOs.AcessoMenusViewModel().CarregaDcPerfis()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Nome", GetType(String))
        For Each p In perfis
            dt.Rows.Add(p.Key, p.Value)
        Next
        Gui.FillCombo(cmbPerfil, dt, "Nome", "ID")
        ' Selecting the first profile, when the index changes, loads its accesses through
        ' cmbPerfil_SelectedIndexChanged. With no profiles, nothing is selected and the grid is
        ' not refilled.
        If dt.Rows.Count > 0 Then cmbPerfil.SelectedIndex = 0
    End Sub

    Private Sub cmbPerfil_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPerfil.SelectedIndexChanged
        If cmbPerfil.SelectedItem Is Nothing Then Exit Sub
        ' SelectedValue is the ID column of the table built in PopulateForm.
        Dim pk = CInt(cmbPerfil.SelectedValue)
        Dim dt As New DataTable
        For Each c In {"Menu", "Ecrã"} : dt.Columns.Add(c, GetType(String)) : Next
        For Each c In {"Criar", "Editar", "Apagar", "Só Leitura"} : dt.Columns.Add(c, GetType(Boolean)) : Next
        ' The hidden Pk column carries each row's AcessosPerfil key. btGravar_Click uses it as the
        ' target of its UPDATE.
        dt.Columns.Add("Pk", GetType(Integer))
        ' All accesses are fetched and then filtered in memory to the selected profile. They are
        ' ordered by parent menu, then by screen.
        For Each a In New InovarServices.DALDTOs.AcessoMenusViewModel().DaListaAcessosSemFiltro().Where(Function(x) x.FK_PerfilDaAplicacao = pk).OrderBy(Function(x) x.DescMenuPai).ThenBy(Function(x) x.DescSubMenu)
            dt.Rows.Add(a.DescMenuPai, a.DescSubMenu, a.PCriar, a.PEditar, a.PApagar, a.SoLeitura, a.Pk_AcessosPerfil)
        Next
        DGAcessos.DataSource = dt
        DGAcessos.Columns("Pk").Visible = False
        ' Only the four Boolean columns stay editable, and those are the only values written back
        ' on save.
        DGAcessos.Columns("Menu").ReadOnly = True
        DGAcessos.Columns("Ecrã").ReadOnly = True
    End Sub

    ''' <summary>Saves the grid's accesses and loads the profiles' accesses into the session again.</summary>
    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        ' EndEdit commits the cell still being edited, so the last tick reaches the DataTable
        ' before its rows are read.
        DGAcessos.EndEdit()
        Dim dt = TryCast(DGAcessos.DataSource, DataTable)
        If dt Is Nothing Then Exit Sub
        ' Every row is written, changed or not, with one UPDATE per row.
        For Each r As DataRow In dt.Rows
            SQL.X(SQL.BdItem.Utilizadores, "UPDATE AcessosPerfil SET PCriar = @c, PEditar = @e, PApagar = @a, SoLeitura = @l WHERE Pk_AcessosPerfil = @pk",
                  SQL.Parameter("c", r("Criar")), SQL.Parameter("e", r("Editar")), SQL.Parameter("a", r("Apagar")), SQL.Parameter("l", r("Só Leitura")), SQL.Parameter("pk", r("Pk")))
        Next
        ' The session copy of the profile rights is reloaded, so the new rights take effect
        ' without signing in again.
        Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        Utils.MostraMessageBox("Acessos", "Acessos gravados.")
    End Sub

    Private Sub btNovoPerfil_Click(sender As Object, e As EventArgs) Handles btNovoPerfil.Click
        ' Blank or spaces-only names are rejected, and the name is trimmed before the profile is
        ' created.
        If Trim(txtNovoPerfil.Text) = "" Then
            Utils.MostraMessageBox("Validação", "Indique o nome do perfil.")
            Exit Sub
        End If
        UserNameCache.CriaNovoTipoUtilizadorPrograma(Trim(txtNovoPerfil.Text))
        txtNovoPerfil.Text = ""
        Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
        ' Refilling the combo puts the selection back on the first profile.
        PopulateForm()
    End Sub

    ''' <summary>Only a manual profile with no users can go.</summary>
    Private Sub btApagarPerfil_Click(sender As Object, e As EventArgs) Handles btApagarPerfil.Click
        If cmbPerfil.SelectedItem Is Nothing Then Exit Sub
        ' The profile is identified by its displayed name, not its ID, for the manual-list check,
        ' the user check and the delete.
        Dim nome = cmbPerfil.Text
        ' Only the manual-list check and then the user check, both passing, let the delete run.
        If Not UserNameCache.GetListaPerfisManuais().Contains(nome) Then
            Utils.MostraMessageBox("Validação", "Só os perfis criados aqui podem ser apagados.")
        ElseIf UserNameCache.TemUtilizadoresAssociados(nome) Then
            Utils.MostraMessageBox("Validação", "O perfil tem utilizadores associados.")
        Else
            UserNameCache.ApagaTipoUtilizadorPrograma(nome)
            Vars.Variaveis.CarregamentoInfoAcessosPorPerfil()
            PopulateForm()
        End If
    End Sub

End Class
