' Dialog for choosing a school and a teaching group before printing. PopulateForm must run first
' to fill both combo boxes from ComboBoxService for the session's active civil year. Each list is
' headed by an ID 0 entry meaning all. Clicking print checks both selections and raises
' PodeImprimir with the chosen IDs, their display texts and the checkbox options, then closes and
' disposes the form.
Imports InovarMais.Core.AuthenticationHelpers
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Collections
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs

Public Class EscolherEscolaGrupo
    Inherits FormBase

    Public Event PodeImprimir(ByVal PKEscola As Integer, ByVal NomeEscola As String, ByVal IDGrupo As Integer, ByVal NomeGrupo As String, ByVal ImpWord As Boolean, ByVal ImpExcel As Boolean, ByVal MostraAssinatura As Boolean, ByVal SoDocentesComFaltas As Boolean, ByVal IncluirPedidoFerias As Boolean)
    Private ServicoComboBox As New ComboBoxService()


    Private Sub PreencheComboEscola()
        Dim tabela As New DataTable()
        tabela.Columns.Add("ID", GetType(Integer))
        tabela.Columns.Add("Descricao", GetType(String))
        tabela.AcceptChanges()

        ' The ID 0 row stands for all schools; btImprimir_Click treats 0 as no specific school and
        ' sends no name for it.
        tabela.Rows.Add(0, "Todas")

        For Each E As DTOEscolas In ServicoComboBox.GetListaEscolasExerce(UserHelper.AnoCivilAtivoNaSessao(), "S", True)
            ' The display text joins the code and the name with " » ", and this is the text later
            ' sent as NomeEscola.
            tabela.Rows.Add(E.PK_Escola, E.CodEscola & " » " & E.Nome)
            tabela.AcceptChanges()
        Next

        Me.CmbEscola.DataSource = tabela.DefaultView
        Me.CmbEscola.DisplayMember = "Descricao"
        Me.CmbEscola.ValueMember = "ID"
        ' Selecting 0 makes "Todas" the default, so SelectedItem is not Nothing once the combo is
        ' filled.
        Me.CmbEscola.SelectedValue = 0
    End Sub

    Private Sub PreencheComboGrupo()
        Dim tabela As New DataTable()
        tabela.Columns.Add("ID", GetType(Integer))
        tabela.Columns.Add("Descricao", GetType(String))
        tabela.AcceptChanges()

        tabela.Rows.Add(0, "Todos")

        For Each G As DTOGrupoDocencia In ServicoComboBox.DaListaCodigosGrupo(UserHelper.AnoCivilAtivoNaSessao)
            tabela.Rows.Add(G.PK_CodigoGrupo, G.CodGrupo & " » " & G.DescricaoGrupo)
            tabela.AcceptChanges()
        Next

        Me.cmbGrupo.DataSource = tabela.DefaultView
        Me.cmbGrupo.DisplayMember = "Descricao"
        Me.cmbGrupo.ValueMember = "ID"
        Me.cmbGrupo.SelectedValue = 0
    End Sub

#Region "Vista"
    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        PreencheComboEscola()
        PreencheComboGrupo()

        Me.Cursor = Cursors.Default

    End Sub
#End Region

#Region "Toolstrips"

    Private Sub btImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btImprimir.Click

        If CmbEscola.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Impressões", "Não indicou a Escola")
            CmbEscola.Focus()
        ElseIf cmbGrupo.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Impressões", "Não indicou o Grupo")
            cmbGrupo.Focus()
        Else
            Dim NomeGrupo As String = ""
            Dim NomeEscola As String = ""

            If CInt(cmbGrupo.SelectedValue) <> 0 Then
                NomeGrupo = cmbGrupo.GetItemText(cmbGrupo.SelectedItem)
            End If

            If CInt(CmbEscola.SelectedValue) <> 0 Then
                NomeEscola = CmbEscola.GetItemText(CmbEscola.SelectedItem)
            End If

            ' Handlers run synchronously here, before the form is closed and disposed.
            RaiseEvent PodeImprimir(CInt(CmbEscola.SelectedValue), NomeEscola, CInt(cmbGrupo.SelectedValue), NomeGrupo, chkWord.Checked, chkExcel.Checked, chkAssinatura.Checked, chkSoComFaltas.Checked, chkPedidoFerias.Checked)

            Me.Close()
            Me.Dispose()
        End If
    End Sub

#End Region

End Class
