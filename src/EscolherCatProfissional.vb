' Lets the user choose a school and a professional category, then hands the choice to whoever
' prints. PopulateForm must run first: it stores the teaching-staff flag and fills both combos
' from ComboBoxService. Each combo gets a leading "Todas" row with ID 0, which stands for all.
' Clicking print checks both selections and copies the values. It then disposes and closes the
' form and raises PodeImprimir with the school ID, category ID, category name and Word flag.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

Public Class EscolherCatProfissional
    Inherits FormBase
    Private ServicoComboBox As New ComboBoxService
    Private _Docente As Boolean

    Private Sub PreencheComboEscola()
        Dim Tabela As New DataTable
        Dim DtoEscola As DTOEscolas

        ' The table is built by hand so DisplayMember and ValueMember can bind to its ID and
        ' Descricao columns; ID 0 is reserved for "Todas".
        Tabela.Columns.Add("ID", GetType(System.Int32))
        Tabela.Columns.Add("Descricao", GetType(System.String))
        Tabela.AcceptChanges()
        Tabela.Rows.Add(0, "Todas")
        For Each DtoEscola In ServicoComboBox.GetListaEscolasExerce(UserHelper.AnoCivilAtivoNaSessao, "N")
            Tabela.Rows.Add(DtoEscola.PK_Escola, DtoEscola.CodEscola & " » " & DtoEscola.Nome)
            Tabela.AcceptChanges()
        Next
        ' com os dados da tabela posso então alimentar a combo
        Me.CmbEscola.DataSource = Tabela.DefaultView
        Me.CmbEscola.DisplayMember = "Descricao"
        Me.CmbEscola.ValueMember = "ID"
        ' Selecting 0 leaves "Todas" chosen when the form first opens.
        Me.CmbEscola.SelectedValue = 0
    End Sub

    Private Sub PreencheComboCategoria()
        Dim Tabela As New DataTable
        Dim DtoCategoria As DTOCategoriaProfissional

        Tabela.Columns.Add("ID", GetType(System.Int32))
        Tabela.Columns.Add("Descricao", GetType(System.String))
        Tabela.AcceptChanges()
        Tabela.Rows.Add(0, "Todas")
        ' The list depends on _Docente, so PopulateForm assigns that field before calling this
        ' method.
        For Each DtoCategoria In ServicoComboBox.DaListaCategoriasProfissionais(_Docente, UserHelper.EscolaEscolaContinente)
            Tabela.Rows.Add(DtoCategoria.PK_Categoria, DtoCategoria.Categoria)
            Tabela.AcceptChanges()
        Next
        ' com os dados da tabela posso então alimentar a combo
        Me.CmbCategoriaProfissional.DataSource = Tabela.DefaultView
        Me.CmbCategoriaProfissional.DisplayMember = "Descricao"
        Me.CmbCategoriaProfissional.ValueMember = "ID"
        Me.CmbCategoriaProfissional.SelectedValue = 0
    End Sub


    Public Sub PopulateForm(ByVal Docente As Boolean)
        Me.Cursor = Cursors.WaitCursor

        _Docente = Docente
        Me.PreencheComboEscola()
        Me.PreencheComboCategoria()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        If Me.CmbEscola.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Impressões", "Não indicou a Escola")
            Me.CmbEscola.Focus()
            Exit Sub
        End If

        If Me.CmbCategoriaProfissional.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Impressões", "Não indicou a Categoria Profissional")
            Me.CmbCategoriaProfissional.Focus()
            Exit Sub
        End If


        Dim NomeCategoria As String = "Geral"
        ' ID 0 keeps the name "Geral"; any other ID uses the category text the combo displays.
        If CInt(Me.CmbCategoriaProfissional.SelectedValue) <> 0 Then
            NomeCategoria = Me.CmbCategoriaProfissional.GetItemText(Me.CmbCategoriaProfissional.SelectedItem)
        End If


        ' These values are read into locals before Dispose, so the event still receives them after
        ' the controls are released.
        Dim PKEscola As Integer = CInt(Me.CmbEscola.SelectedValue)
        Dim IDCategoria As Integer = CInt(Me.CmbCategoriaProfissional.SelectedValue)
        Dim ImpWord As Boolean = Me.chkWord.Checked

        Me.Dispose()
        Me.Close()

        RaiseEvent PodeImprimir(PKEscola, IDCategoria, NomeCategoria, ImpWord)
    End Sub

    Public Event PodeImprimir(ByVal PKEscola As Integer, ByVal IDCategoria As Integer, ByVal NomeCategoria As String, ByVal ImpWord As Boolean)
End Class
