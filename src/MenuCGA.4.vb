Imports i9.Services
Imports ServiceStack
Imports Gizmox.WebGUI.Forms
Imports System.Data.SqlClient
Imports System.Drawing
Imports PessoalDashboard
Imports Relatorios.Pessoal
Imports InovarMais.Core.Web
Imports InovarDal
Imports InovarServices
Imports InovarMais.Core
Imports InovarServices.Pessoal
Imports InovarServices.Pessoal.AuxiliosService
Imports InovarServices.DALDTOs
Partial Public Class MenuCGA
    Inherits UserControlBase
    Implements InovarServices.IConfigureAccess

    Public Delegate Sub PessoalSelecionadoChangedEventHandler(ByVal IDFuncionario As Integer)

    Private Sub btErros_Click(sender As Object, e As EventArgs) Handles btErros.Click
        Me.Cursor = Cursors.WaitCursor
        If btErros.Text = "E" Then

            Dim DGVlist As New List(Of DataGridViewRow)
            For Each DGVRow As DataGridViewRow In DGFicheirosCGA.Rows
                ' A row is kept when any one of the three value cells is red, so the error filter
                ' relies on red text being set only on values with errors.
                If DGVRow.Cells(Me.dgtRemuneracao.Name).Style.ForeColor <> Color.Red And
                DGVRow.Cells(Me.dgtQuota.Name).Style.ForeColor <> Color.Red And
                DGVRow.Cells(Me.dgtContribuicao.Name).Style.ForeColor <> Color.Red Then
                    DGVlist.Add(DGVRow)
                End If
            Next

            ' Rows are collected first and removed afterwards, because removing rows while looping
            ' over DGFicheirosCGA.Rows would change the collection being enumerated.
            For index = 0 To DGVlist.Count - 1
                Me.DGFicheirosCGA.Rows.Remove(DGVlist(index))
            Next

            Me.DGFicheirosCGA.Update()

            ToolTip1.SetToolTip(btErros, "Anular Filtro de Erros")
            ' The button text holds the filter state: "E" means all rows are shown, and "T" means
            ' only rows with errors are shown.
            btErros.Text = "T"
            btErros.ForeColor = Color.FromArgb(36, 152, 181)
        Else
            ' Hidden rows are not kept, so clearing the filter has to reload the grid.
            PreencheGridFicheiro()
            ToolTip1.SetToolTip(btErros, "Filtrar Erros")
            btErros.Text = "E"
            btErros.ForeColor = Color.Red
        End If


        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmbNumCGA_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbNumCGA.SelectedValueChanged
        ' Inicio blocks reloads while the combos are being filled. Tag holds the last value
        ' handled, so choosing the same value again or setting it from code does not query twice.
        If Not Inicio AndAlso Me.cmbNumCGA.SelectedItem IsNot Nothing AndAlso CStr(Me.cmbNumCGA.Tag) <> CStr(Me.cmbNumCGA.SelectedValue) Then
            Me.cmbNumCGA.Tag = Me.cmbNumCGA.SelectedValue
            Dim FF As Integer = 0
            Dim Nome As Integer = 0
            Dim Codigo As String = ""
            Dim NumCGA As String = ""
            Dim DataEfeito As String = ""
            ' Criteria with no selection are passed as 0 or an empty string.
            If Me.cmbNumCGA.SelectedItem IsNot Nothing Then
                NumCGA = CStr(Me.cmbNumCGA.SelectedValue)
            End If
            If Me.cmbDataEfeito.SelectedItem IsNot Nothing Then
                DataEfeito = CStr(Me.cmbDataEfeito.SelectedValue)
            End If
            If Me.cmbCodigo.SelectedItem IsNot Nothing Then
                Codigo = CStr(Me.cmbCodigo.SelectedValue)
            End If
            If Me.cmbFF.SelectedItem IsNot Nothing Then
                FF = CInt(Me.cmbFF.SelectedValue)
            End If
            If Me.cmbNome.SelectedItem IsNot Nothing Then
                Nome = CInt(Me.cmbNome.SelectedValue)
            End If
            ' Every active criterion is sent together, so changing one filter keeps the others in
            ' force.
            PreencheGridFicheiro(Nome, Codigo, CStr(Me.cmbMovimento.SelectedValue), FF, NumCGA, DataEfeito)
        End If
    End Sub

    Private Sub cmbDataEfeito_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDataEfeito.SelectedValueChanged
        ' This follows the same rules as cmbNumCGA: Inicio, the Tag check, and all criteria passed
        ' together.
        If Not Inicio AndAlso Me.cmbDataEfeito.SelectedItem IsNot Nothing AndAlso CStr(Me.cmbDataEfeito.Tag) <> CStr(Me.cmbDataEfeito.SelectedValue) Then
            Me.cmbDataEfeito.Tag = Me.cmbDataEfeito.SelectedValue
            Dim FF As Integer = 0
            Dim Nome As Integer = 0
            Dim Codigo As String = ""
            Dim NumCGA As String = ""
            Dim DataEfeito As String = ""
            If Me.cmbNumCGA.SelectedItem IsNot Nothing Then
                NumCGA = CStr(Me.cmbNumCGA.SelectedValue)
            End If
            If Me.cmbDataEfeito.SelectedItem IsNot Nothing Then
                DataEfeito = CStr(Me.cmbDataEfeito.SelectedValue)
            End If
            If Me.cmbCodigo.SelectedItem IsNot Nothing Then
                Codigo = CStr(Me.cmbCodigo.SelectedValue)
            End If
            If Me.cmbFF.SelectedItem IsNot Nothing Then
                FF = CInt(Me.cmbFF.SelectedValue)
            End If
            If Me.cmbNome.SelectedItem IsNot Nothing Then
                Nome = CInt(Me.cmbNome.SelectedValue)
            End If
            PreencheGridFicheiro(Nome, Codigo, CStr(Me.cmbMovimento.SelectedValue), FF, NumCGA, DataEfeito)
        End If
    End Sub

    Private Sub DefineAcesso()

        If UserHelper.TipoUtilizadorProgramaInovar Then
            ' Program users get a profile built here with fixed permission flags, not one looked
            ' up from their access profiles.
            confp = New configuracaodeAcesso(0, "", 0, "", "", True, True, True, False)
        Else
            ' The profile is matched on both the parent menu group and this screen's descriptive
            ' name.
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x As configuracaodeAcesso) x.DescMenuPai = Me.Grupo AndAlso x.DescSubMenu = Me.NomeDescritivo)
        End If

        Me.btGerarFicheiro.Visible = (confp.PCriar)
        ' Recalculating needs create or edit permission, while generating the file needs create
        ' permission.
        Me.btRecalcular.Visible = (confp.PCriar OrElse confp.PEditar)
    End Sub


    Private Sub btCodigos00Setembro2014_Click(sender As Object, e As EventArgs) Handles btCodigos00Setembro2014.Click
        Dim My = New MyYesOrNoMessageBox
        My.TituloMensagem = "Códigos '00'"
        My.ConteudoMensagem = "Colocar Códigos '00'?"
        ' ColocaCodigos00 runs only when the user answers yes.
        AddHandler My.BotaoSimClicked, AddressOf ColocaCodigos00
        My.ShowDialog()
    End Sub

    Private Sub ColocaCodigos00()
        Dim Serv As New InovarServices.Pessoal.AuxiliosService
        Me.Cursor = Cursors.WaitCursor
        Serv.CreateCodigoCGA00_Outubro2014(UserHelper.LogUtilizadorIP)
        ' The list for the selected year and month is reloaded so the new codes show.
        PreencheCGA(Me.cmbAno.SelectedValue, Me.cmbMes.SelectedValue)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btNotasMensais_Click(sender As Object, e As EventArgs) Handles btNotasMensais.Click

        Dim Frm = New Pessoal.JListarNotasMensais
        Frm.PopulateForm(New InovarServices.DALDTOsPESSOAL.DTONotasMensais.FiltroDados("CGA", Nothing, Nothing) With {.Estado = InovarServices.DALDTOsPESSOAL.DTONotasMensais.FiltroDados.EstadoAtual.PorDefinir})
        Frm.ShowDialog()

    End Sub

    Private Sub btnFolhaVencimentosGuia_Click(sender As Object, e As EventArgs) Handles btnFolhaVencimentosGuia.Click
        Using frm As New JFolhaVencimentosGuia
            ' The values come from FichCGA as last loaded on this screen.
            frm.Populate(Me.cmbAno.SelectedValue, Me.cmbMes.SelectedValue, True, FichCGA.FicheiroCGA_Valores, Nothing)
            frm.ShowDialog()
        End Using
    End Sub

End Class
