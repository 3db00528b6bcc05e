Imports Gizmox.WebGUI.Forms

''' <summary>Asks which staff the seniority list covers (teachers or other staff), its options and Excel.</summary>
Public Class EscolherFuncionariosAntiguidade
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>The staff member chosen on the screen behind, checked first.</summary>
    Public Property idFuncionario As Integer

    ''' <summary>
    ''' Starts on teachers; ticking RbNaoDocentes unticks it.
    ''' </summary>
    Friend WithEvents RbDocentes As New RadioButton With {.Left = 10, .Top = 10, .Width = 150, .Text = "Pessoal Docente", .Checked = True}
    Friend WithEvents RbNaoDocentes As New RadioButton With {.Left = 170, .Top = 10, .Width = 180, .Text = "Pessoal Não Docente"}
    Friend WithEvents LstPessoal As New CheckedListBox With {.Left = 10, .Top = 40, .Width = 360, .Height = 240, .CheckOnClick = True}
    Friend WithEvents ChkTodos As New CheckBox With {.Left = 10, .Top = 286, .Width = 100, .Text = "Todos"}
    ''' <summary>
    ''' Enabled only while teachers are chosen.
    ''' </summary>
    Friend WithEvents ChkRegistoBiografico As New CheckBox With {.Left = 120, .Top = 286, .Width = 200, .Text = "Com registo biográfico"}
    Friend WithEvents ChkDataEntradaEscola As New CheckBox With {.Left = 10, .Top = 312, .Width = 250, .Text = "Validar data de entrada na escola"}
    Friend WithEvents ChkExcel As New CheckBox With {.Left = 10, .Top = 338, .Width = 100, .Text = "Excel"}
    Friend WithEvents BtImprimir As New Button With {.Left = 290, .Top = 338, .Width = 80, .Text = "Imprimir"}

    ''' <summary>
    ''' L holds only the chosen staff keys.
    ''' </summary>
    Event PodeImprimirListaAntiguidade(ByVal PessoalDocente As Boolean, ByVal L As List(Of Int32), ByVal ComRegistoBiografico As Boolean, ByVal ImpExcel As Boolean, ByVal ValidarDataEntradaEscola As Boolean)

    Public Sub New()
        Text = "Lista de Antiguidade"
        ClientSize = New Size(380, 372)
        Controls.AddRange({RbDocentes, RbNaoDocentes, LstPessoal, ChkTodos, ChkRegistoBiografico, ChkDataEntradaEscola, ChkExcel, BtImprimir})
    End Sub

    Public Sub PopulateForm()
        ' Always active staff with no key limit: kind 1 for teachers, 2 for other staff, with
        ' idFuncionario checked.
        EscolherFuncionarios.PreenchePessoal(LstPessoal, If(RbDocentes.Checked, 1, 2), True, Nothing, idFuncionario)
    End Sub

    ''' <summary>
    ''' Only RbDocentes is handled, which is enough because the two radio buttons flip together.
    ''' Each switch refills the list, leaving only idFuncionario ticked.
    ''' </summary>
    Private Sub Tipo_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RbDocentes.CheckedChanged
        ChkRegistoBiografico.Enabled = RbDocentes.Checked
        PopulateForm()
    End Sub

    ''' <summary>
    ''' Ticks or unticks every item now listed.
    ''' </summary>
    Private Sub ChkTodos_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkTodos.CheckedChanged
        For i = 0 To LstPessoal.Items.Count - 1
            LstPessoal.SetItemChecked(i, ChkTodos.Checked)
        Next
    End Sub

    Private Sub BtImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtImprimir.Click
        ' Only the keys of the checked items are kept.
        Dim Lista = EscolherFuncionarios.Escolhidos(LstPessoal).Keys.ToList
        If Lista.Count = 0 Then
            MostraMessageBox("Impressões", "Não indicou nenhum funcionário")
            Exit Sub
        End If
        Close()
        ' ComRegistoBiografico goes as False for other staff, even if the box was left ticked
        ' while disabled.
        RaiseEvent PodeImprimirListaAntiguidade(RbDocentes.Checked, Lista, RbDocentes.Checked AndAlso ChkRegistoBiografico.Checked, ChkExcel.Checked, ChkDataEntradaEscola.Checked)
    End Sub

End Class
