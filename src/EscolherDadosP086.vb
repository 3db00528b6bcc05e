' Lets the user choose a school, a professional category and print options, then hands those
' choices to whoever listens for PodeImprimir. PopulateForm must be called first: it stores the
' docente flag and fills both combos, each with a leading "Todas" row whose value 0 means no
' filter. On print, the click handler checks the selections, turns them into IDs and display
' names, raises the event and closes the form. The two Excel checkboxes turn each other off, so at
' most one of them is checked.
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOs
Imports Gizmox.WebGUI.Forms

Public Class EscolherDadosP086

    Inherits FormBase

 
    ''' <summary>
    ''' A school or category ID of 0 means the "Todas" row was chosen. NomeEscola is then empty and
    ''' NomeCategoria is "Geral".
    ''' </summary>
    Public Event PodeImprimir(ByVal PKEscola As Integer, ByVal NomeEscola As String, ByVal IDCategoria As Integer, _
                        ByVal NomeCategoria As String, ByVal ImpWord As Boolean, ByVal ComAssinatura As Boolean, ByVal ImpExcelComFaltas As Boolean, ByVal ImpExcelTodos As Boolean, ByVal IncluirPedidosFerias As Boolean)

    Dim ServicoComboBox As New GLOBAL_.ComboBoxService
    ''' <summary>
    ''' Set by PopulateForm and read when filling the category list, so it must be assigned before
    ''' PreencheComboCategoria runs.
    ''' </summary>
    Dim _Docente As Boolean

    Private Sub PreencheComboEscola()
        Dim TABELA As New DataTable
        TABELA.Columns.Add("ID", GetType(Integer))
        TABELA.Columns.Add("Descricao", GetType(String))
        TABELA.AcceptChanges()
        ' The row with ID 0 is added before the service rows and selected by default, so the combo
        ' opens on "Todas".
        TABELA.Rows.Add(0, "Todas")

        For Each lin In ServicoComboBox.GetListaEscolasExerce(UserHelper.AnoCivilAtivoNaSessao, "N", True)
            ' The display text joins code and name, for example a code of 101 and a name of
            ' Central gives "101 » Central".
            TABELA.Rows.Add(lin.PK_Escola, lin.CodEscola & " » " & lin.Nome)
            TABELA.AcceptChanges()
        Next

        CmbEscola.DataSource = TABELA.DefaultView
        CmbEscola.DisplayMember = "Descricao"
        CmbEscola.ValueMember = "ID"
        CmbEscola.SelectedValue = 0
    End Sub

    Private Sub PreencheComboCategoria()

        Dim TABELA As New DataTable
        TABELA.Columns.Add("ID", GetType(Integer))
        TABELA.Columns.Add("Descricao", GetType(String))

        TABELA.AcceptChanges()
        TABELA.Rows.Add(0, "Todas")

        ' The categories listed depend on _Docente and the session school flags, so calling this
        ' before PopulateForm sets _Docente would use the default False.
        For Each lin In ServicoComboBox.DaListaCategoriasProfissionais(_Docente, _
                                                                       UserHelper.EscolaEscolaContinente, UserHelper.EscolaPortuguesaAngola, 0, UserHelper.EscolaPortuguesaCaboVerde)
            TABELA.Rows.Add(lin.PK_Categoria, lin.Categoria)
            TABELA.AcceptChanges()
        Next

        CmbCategoriaProfissional.DataSource = TABELA.DefaultView
        CmbCategoriaProfissional.DisplayMember = "Descricao"
        CmbCategoriaProfissional.ValueMember = "ID"
        CmbCategoriaProfissional.SelectedValue = 0
    End Sub

    Public Sub PopulateForm(ByVal Docente As Boolean, ByVal MostraAssinatura As Boolean)
        Me.Cursor = Cursors.WaitCursor
        _Docente = Docente

        chkAssinatura.Visible = MostraAssinatura
        PreencheComboEscola()
        PreencheComboCategoria()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        If CmbEscola.SelectedItem Is Nothing Then
            MostraMessageBox("Impressões", "Não indicou a Escola")
            CmbEscola.Focus()
            Exit Sub
        End If
        If CmbCategoriaProfissional.SelectedItem Is Nothing Then
            MostraMessageBox("Impressões", "Não indicou a Categoria Profissional")
            CmbCategoriaProfissional.Focus()
            Exit Sub
        End If

        ' Example: with "Todas" selected (value 0) the name stays "Geral". With category 7
        ' selected it becomes that row's Descricao text.
        Dim NomeCategoria As String = "Geral"
        If CInt(CmbCategoriaProfissional.SelectedValue) <> 0 Then NomeCategoria = CmbCategoriaProfissional.GetItemText(CmbCategoriaProfissional.SelectedItem)

        Dim NomeEscola As String = ""
        If CInt(CmbEscola.SelectedValue) <> 0 Then NomeEscola = CmbEscola.GetItemText(CmbEscola.SelectedItem)

        ' Listeners receive every checkbox state as it is, along with the resolved IDs and names.
        ' The form is then shut down.
        RaiseEvent PodeImprimir(CInt(CmbEscola.SelectedValue), NomeEscola, CInt(CmbCategoriaProfissional.SelectedValue), NomeCategoria, _
                             chkWord.Checked, chkAssinatura.Checked, chkExcelComFaltas.Checked, chkExcelTodos.Checked, chkPedidoFerias.Checked)

        MyBase.Dispose()
        MyBase.Close()
    End Sub

    ''' <summary>
    ''' Checking this box clears chkExcelTodos, and the handler below does the reverse, so both
    ''' boxes can be unchecked but never both checked.
    ''' </summary>
    Private Sub chkExcelComFaltas_CheckedChanged(sender As Object, e As EventArgs) Handles chkExcelComFaltas.CheckedChanged
        If chkExcelComFaltas.Checked Then
            chkExcelTodos.Checked = False
        End If

    End Sub

    Private Sub chkExcelTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkExcelTodos.CheckedChanged
        If chkExcelTodos.Checked Then
            chkExcelComFaltas.Checked = False
        End If

    End Sub
End Class
