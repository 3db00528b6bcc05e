' Lets the user pick a school in three cascading steps. PopulateForm fills the district combo.
' Picking a district loads its municipalities, and picking a municipality lists its schools in the
' grid. Double-clicking a school records the choice, closes the form and raises EscolheuEscola.
' The Inicio flag and each combo's Tag are shared state: they stop data binding from firing the
' handlers and stop a repeated pick of the same value from reloading anything.
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs
Imports Gizmox.WebGUI.Forms

Public Class JEscolherEscola
    Inherits InovarMais.Core.Web.FormBase

    Public Event EscolheuEscola(IDEscola As Integer, CodEscola As String)

    Dim ServicoComboBox As New ComboBoxService()
    Dim ServicoEscola As New EscolaService()
    ''' <summary>
    ''' True while a combo is being bound, so the SelectedValueChanged handlers ignore the events
    ''' that binding raises.
    ''' </summary>
    Dim Inicio As Boolean = True

    Private Sub PreencheComboDistritos()

        Dim Tabela = New DataTable()
        Tabela.Columns.Add("ID", GetType(Integer))
        Tabela.Columns.Add("Descricao", GetType(String))
        Tabela.AcceptChanges()


        Dim Linha As System.Data.DataRow

        For Each Item In ServicoComboBox.DaListaDistritos
            ' When EscolaEscolaContinente is set, districts whose Codigo_ME converts to more than
            ' 18 are left out of the list.
            If UserHelper.EscolaEscolaContinente And CInt(Item.Codigo_ME) > 18 Then Continue For
            Linha = Tabela.Rows.Add(Item.PK_Distrito, Item.Distrito)
            Tabela.AcceptChanges()
        Next

        ' Tag keeps the last ID that was handled, and -1000 resets it, so the next real pick
        ' passes the same-value check in the handler.
        Me.CmbDistrito.Tag = -1000

        Me.CmbDistrito.DataSource = Tabela.DefaultView
        Me.CmbDistrito.DisplayMember = "Descricao"
        Me.CmbDistrito.ValueMember = "ID"
        ' The combo starts with nothing selected, so a district must be chosen explicitly.
        Me.CmbDistrito.SelectedIndex = -1

    End Sub

    Private Sub CarregaComboConcelhos(IDDistrito As Integer)

        ' The grid is cleared so schools from the previous district do not stay visible.
        Me.DGEscolas.Clear

        Dim Tabela = New DataTable()
        Tabela.Columns.Add("ID", GetType(Integer))
        Tabela.Columns.Add("Descricao", GetType(String))
        Tabela.AcceptChanges()


        Dim Linha As System.Data.DataRow

        For Each Item In ServicoComboBox.DaListaConcelhos(IDDistrito)
            Linha = Tabela.Rows.Add(Item.PK_Concelho, Item.Concelho)
            Tabela.AcceptChanges()
        Next

        Me.cmbConcelho.Tag = -1000
        Inicio = True
        Me.cmbConcelho.DataSource = Tabela.DefaultView
        Me.cmbConcelho.DisplayMember = "Descricao"
        Me.cmbConcelho.ValueMember = "ID"
        Me.cmbConcelho.SelectedIndex = -1
        Inicio = False

    End Sub


    Public Sub PopulateForm()

        ' PreencheComboDistritos does not set Inicio itself, so this call sets it around the
        ' binding.
        Inicio = True

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        PreencheComboDistritos()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

        Inicio = False

    End Sub

    Private Sub PreencheLista(IDConcelho As Integer)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Me.DGEscolas.Clear

        Dim lst = ServicoEscola.DaListaEscolaPeloConcelho_InovarPessoal(IDConcelho)

        For Each Item In lst

            Me.DGEscolas.Rows.Add(Item.CodEscola, Item.Nome)

            ' The whole item is stored in the row's Tag, so the double-click reads PK_Escola, Sede
            ' and CodEscola from it without another query.
            Me.DGEscolas.LastRow.Tag = Item

        Next

        Me.DGEscolas.Sort(Me.DGEscolas.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        Me.DGEscolas.Focus()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    Private Sub CmbDistrito_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbDistrito.SelectedValueChanged

        If Me.CmbDistrito.SelectedItem Is Nothing Or Inicio Then
            Exit Sub
        End If
        ' If the same ID is picked again, for example with Tag 5 and a new selection of 5, nothing
        ' is reloaded.
        If CInt(Me.CmbDistrito.Tag) = CInt(Me.CmbDistrito.SelectedValue) Then
            Exit Sub
        End If
        Me.CmbDistrito.Tag = Me.CmbDistrito.SelectedValue

        CarregaComboConcelhos(Me.CmbDistrito.SelectedValue)

    End Sub

    Private Sub CmbConcelho_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbConcelho.SelectedValueChanged

        If Me.cmbConcelho.SelectedItem Is Nothing Or Inicio Then
            Exit Sub
        End If
        If CInt(Me.cmbConcelho.Tag) = CInt(Me.cmbConcelho.SelectedValue) Then
            Exit Sub
        End If
        Me.cmbConcelho.Tag = Me.cmbConcelho.SelectedValue

        PreencheLista(Me.cmbConcelho.SelectedValue)

    End Sub

    Private Sub DGResultadosPesquisa_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGEscolas.CellDoubleClick


        If Me.DGEscolas.CurrentRow Is Nothing Then Exit Sub

        Dim ObjEscola = Me.DGEscolas.CurrentRow.Tag

        Dim IDouterEscola = 0
        Dim IDEscola = 0


        ' ObjEscola is late-bound. When Sede is "AA", PK_Escola goes into the second argument,
        ' otherwise into the first, and the other argument stays 0.
        If ObjEscola.Sede = "AA" Then

            IDouterEscola = ObjEscola.PK_Escola
        Else

            IDEscola = ObjEscola.PK_Escola

        End If


        ServicoEscola.InsereRegistoOutrasEscolasEscolhidas_InovarPessoal(IDEscola, IDouterEscola)


        Me.Close()
        Me.Dispose()


        ' The event is raised after Close and Dispose, and its values come from the local
        ' ObjEscola, not from the disposed grid.
        RaiseEvent EscolheuEscola(ObjEscola.PK_Escola, ObjEscola.CodEscola)

    End Sub

End Class
