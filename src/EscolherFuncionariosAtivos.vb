Imports Gizmox.WebGUI.Forms

''' <summary>Asks which active staff the holiday leave form (PE085) covers, and its options: Word, the tempos layout, the holidays asked for.</summary>
Public Class EscolherFuncionariosAtivos
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>When it holds keys, only those staff are offered.</summary>
    Public Property listaPKsPessoal As List(Of Integer)
    ''' <summary>The staff member chosen on the screen behind, checked first.</summary>
    Public Property idFuncionario As Integer

    ''' <summary>
    ''' Index 0, 1 and 2 give kinds 1, 2 and 3.
    ''' </summary>
    Friend WithEvents CmbTipo As New ComboBox With {.Left = 10, .Top = 10, .Width = 200, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents LstPessoal As New CheckedListBox With {.Left = 10, .Top = 40, .Width = 360, .Height = 240, .CheckOnClick = True}
    Friend WithEvents ChkTodos As New CheckBox With {.Left = 10, .Top = 286, .Width = 100, .Text = "Todos"}
    Friend WithEvents ChkWord As New CheckBox With {.Left = 120, .Top = 286, .Width = 70, .Text = "Word", .Visible = False}
    Friend WithEvents ChkTempos As New CheckBox With {.Left = 10, .Top = 312, .Width = 250, .Text = "Mostrar dias/tempos de férias"}
    Friend WithEvents ChkFeriasPedidas As New CheckBox With {.Left = 10, .Top = 338, .Width = 250, .Text = "Preencher com as férias pedidas"}
    Friend WithEvents BtImprimir As New Button With {.Left = 290, .Top = 338, .Width = 80, .Text = "Imprimir"}

    ''' <summary>
    ''' L holds only the keys; the remaining values are the boxes' ticks.
    ''' </summary>
    Event PodeImprimir(ByVal L As List(Of Integer), ByVal ImpWord As Boolean, ByVal MostraTemposFeriasDocentes As Boolean, ByVal PreencheFeriasPedidas As Boolean)

    Public Sub New()
        Text = "Escolher Funcionários"
        ClientSize = New Size(380, 372)
        Controls.AddRange({CmbTipo, LstPessoal, ChkTodos, ChkWord, ChkTempos, ChkFeriasPedidas, BtImprimir})
    End Sub

    ''' <summary>
    ''' Word is shown only when offered; hidden, it stays unticked and goes as False.
    ''' </summary>
    Public Sub PopulateForm(ByVal MostraWord As Boolean)
        ChkWord.Visible = MostraWord
        CmbTipo.DataSource = {"Pessoal Docente", "Pessoal Não Docente", "Todos"}
        CmbTipo.SelectedIndex = 2
        ' Active staff of all kinds, limited to listaPKsPessoal when it holds keys, with
        ' idFuncionario checked.
        EscolherFuncionarios.PreenchePessoal(LstPessoal, 3, True, listaPKsPessoal, idFuncionario)
    End Sub

    ''' <summary>
    ''' Refills with the kind picked, always active staff; a SelectedIndex of -1 while rebinding is
    ''' skipped. The refill leaves only idFuncionario ticked.
    ''' </summary>
    Private Sub CmbTipo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbTipo.SelectedIndexChanged
        If CmbTipo.SelectedIndex >= 0 Then EscolherFuncionarios.PreenchePessoal(LstPessoal, CmbTipo.SelectedIndex + 1, True, listaPKsPessoal, idFuncionario)
    End Sub

    Private Sub ChkTodos_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkTodos.CheckedChanged
        ' Each listed item takes ChkTodos' state, found by its position through IndexOf.
        LstPessoal.Items.Cast(Of Object).ToList.ForEach(Sub(i) LstPessoal.SetItemChecked(LstPessoal.Items.IndexOf(i), ChkTodos.Checked))
    End Sub

    Private Sub BtImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtImprimir.Click
        Dim Lista = EscolherFuncionarios.Escolhidos(LstPessoal).Keys.ToList
        ' In a single-line If, both statements after Then run only when nothing is checked;
        ' otherwise the form closes and raises the event.
        If Lista.Count = 0 Then MostraMessageBox("Impressões", "Não indicou nenhum funcionário") : Exit Sub
        Close()
        RaiseEvent PodeImprimir(Lista, ChkWord.Checked, ChkTempos.Checked, ChkFeriasPedidas.Checked)
    End Sub

End Class
