Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal

''' <summary>Asks for the staff a report covers (teachers, other staff, all; the active or, where offered, the former ones) and, where offered, Word or Excel.</summary>
Public Class EscolherFuncionarios
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>When it holds keys, only those staff are offered.</summary>
    Public Property listaPKsPessoal As List(Of Integer)
    ''' <summary>The staff member chosen on the screen behind, checked first.</summary>
    Public Property idFuncionario As Integer
    Public Property impressaoListaAntiguidade As Boolean
    Public Property impressaoRetencaoFonte As Boolean

    ''' <summary>
    ''' Index 0, 1 and 2 stand for kinds 1, 2 and 3 passed to PreenchePessoal.
    ''' </summary>
    Friend WithEvents CmbTipo As New ComboBox With {.Left = 10, .Top = 10, .Width = 200, .DropDownStyle = ComboBoxStyle.DropDownList}
    ''' <summary>
    ''' Hidden unless offered. When ticked, the service is asked with Ativos False.
    ''' </summary>
    Friend WithEvents ChkInativos As New CheckBox With {.Left = 220, .Top = 10, .Width = 150, .Text = "Não ativos", .Visible = False}
    Friend WithEvents LstPessoal As New CheckedListBox With {.Left = 10, .Top = 40, .Width = 360, .Height = 260, .CheckOnClick = True}
    Friend WithEvents ChkTodos As New CheckBox With {.Left = 10, .Top = 306, .Width = 100, .Text = "Todos"}
    Friend WithEvents ChkWord As New CheckBox With {.Left = 120, .Top = 306, .Width = 70, .Text = "Word", .Visible = False}
    Friend WithEvents ChkExcel As New CheckBox With {.Left = 190, .Top = 306, .Width = 70, .Text = "Excel", .Visible = False}
    Friend WithEvents BtImprimir As New Button With {.Left = 290, .Top = 306, .Width = 80, .Text = "Imprimir"}

    ''' <summary>
    ''' Each chosen person's key with the text shown, "NumProcesso - Nome".
    ''' </summary>
    Event PodeImprimir(ByVal ListaPKPessoal As Dictionary(Of Integer, String), ByVal ImpWord As Boolean, ByVal ImpExcel As Boolean)

    Public Sub New()
        Text = "Escolher Funcionários"
        ClientSize = New Size(380, 340)
        Controls.AddRange({CmbTipo, ChkInativos, LstPessoal, ChkTodos, ChkWord, ChkExcel, BtImprimir})
    End Sub

    Public Sub PopulateForm(ByVal MostraWord As Boolean, ByVal MostraExcel As Boolean, ByVal MostraInativos As Boolean)
        ChkWord.Visible = MostraWord
        ChkExcel.Visible = MostraExcel
        ChkInativos.Visible = MostraInativos
        CmbTipo.DataSource = {"Pessoal Docente", "Pessoal Não Docente", "Todos"}
        CmbTipo.SelectedIndex = 2
        PreenchePessoal(LstPessoal, 3, Not ChkInativos.Checked, listaPKsPessoal, idFuncionario)
    End Sub

    ''' <summary>The staff of a kind (1 teachers, 2 other staff, 3 all), active or not, limited to Keys when it holds any; Escolhido comes checked.</summary>
    Friend Shared Sub PreenchePessoal(Lista As CheckedListBox, Tipo As Integer, Ativos As Boolean, Keys As List(Of Integer), Escolhido As Integer)
        ' Rebuilds the list from the service on each call. When Keys is Nothing or empty, nobody
        ' is filtered out; otherwise only listed keys stay, so Keys {5, 8} over staff 5, 6 and 8
        ' leaves 5 and 8.
        Dim Tabela As New DataTable
        Tabela.Columns.Add("ID", GetType(Integer))
        Tabela.Columns.Add("Descricao", GetType(String))
        For Each p In New PessoalService().DaListaPessoal(Ativos, Tipo)
            If Keys Is Nothing OrElse Keys.Count = 0 OrElse Keys.Contains(p.PK_Pessoal) Then Tabela.Rows.Add(p.PK_Pessoal, p.NumProcesso & " - " & p.Nome)
        Next
        Lista.DataSource = Tabela.DefaultView
        Lista.DisplayMember = "Descricao"
        Lista.ValueMember = "ID"
        For i = 0 To Lista.Items.Count - 1
            ' Every item is set: only the one whose key equals Escolhido is checked. A refill
            ' therefore clears earlier ticks, and an Escolhido that matches no key leaves all
            ' unchecked.
            Lista.SetItemChecked(i, CInt(CType(Lista.Items(i), DataRowView)("ID")) = Escolhido)
        Next
    End Sub

    ''' <summary>The checked staff, key and shown text.</summary>
    Friend Shared Function Escolhidos(Lista As CheckedListBox) As Dictionary(Of Integer, String)
        ' Reads the checked rows of a list filled by PreenchePessoal. Keys must be unique, since
        ' ToDictionary throws on a repeated key.
        Return Lista.CheckedItems.Cast(Of DataRowView).ToDictionary(Function(r) CInt(r("ID")), Function(r) CStr(r("Descricao")))
    End Function

    ''' <summary>
    ''' Changing the kind or the active flag refills the list, and a SelectedIndex of -1 while
    ''' rebinding is skipped. ChkTodos keeps its tick even though the refill leaves only
    ''' idFuncionario checked.
    ''' </summary>
    Private Sub Filtro_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles CmbTipo.SelectedIndexChanged, ChkInativos.CheckedChanged
        If CmbTipo.SelectedIndex >= 0 Then PreenchePessoal(LstPessoal, CmbTipo.SelectedIndex + 1, Not ChkInativos.Checked, listaPKsPessoal, idFuncionario)
    End Sub

    ''' <summary>
    ''' Ticks or unticks every item now listed, idFuncionario included.
    ''' </summary>
    Private Sub ChkTodos_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkTodos.CheckedChanged
        For i = 0 To LstPessoal.Items.Count - 1
            LstPessoal.SetItemChecked(i, ChkTodos.Checked)
        Next
    End Sub

    Private Sub BtImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtImprimir.Click
        Dim Lista = Escolhidos(LstPessoal)
        ' With nothing checked, a message is shown and the form stays open.
        If Lista.Count = 0 Then
            MostraMessageBox("Impressões", "Não indicou nenhum funcionário")
            Exit Sub
        End If
        ' The form closes before the event is raised.
        Close()
        RaiseEvent PodeImprimir(Lista, ChkWord.Checked, ChkExcel.Checked)
    End Sub

End Class
