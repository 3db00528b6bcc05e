Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>Asks which teachers a teachers' report covers (the one chosen on the screen behind comes checked) and, where offered, Word.</summary>
Public Class JEscolherFuncionariosD
    Inherits InovarMais.Core.Web.FormBase

    Friend WithEvents LstPessoal As New CheckedListBox With {.Left = 10, .Top = 10, .Width = 360, .Height = 260, .CheckOnClick = True}
    Friend WithEvents ChkTodos As New CheckBox With {.Left = 10, .Top = 276, .Width = 100, .Text = "Todos"}
    ''' <summary>
    ''' Hidden until PopulateForm's MostraWord shows it.
    ''' </summary>
    Friend WithEvents ChkWord As New CheckBox With {.Left = 120, .Top = 276, .Width = 80, .Text = "Word", .Visible = False}
    Friend WithEvents BtImprimir As New Button With {.Left = 290, .Top = 276, .Width = 80, .Text = "Imprimir"}
    ''' <summary>
    ''' Kept in the same order as LstPessoal's items, so a checked index picks the matching person
    ''' in BtImprimir_Click.
    ''' </summary>
    Private _Pessoal As New List(Of DTOListaPessoal)

    Event PodeImprimir(ByVal ListaPessoal As List(Of DTOListaPessoal), ByVal ImpWord As Boolean)

    Public Sub New()
        Text = "Escolher Docentes"
        ClientSize = New Size(380, 310)
        Controls.AddRange({LstPessoal, ChkTodos, ChkWord, BtImprimir})
    End Sub

    ''' <summary>Tipo 2 lists the non-teaching staff instead (JEscolherFuncionariosND).</summary>
    Public Sub PopulateForm(ByVal IdFuncionario As Integer, ByVal MostraWord As Boolean, Optional ByVal Tipo As Integer = 1)
        ChkWord.Visible = MostraWord
        ' Reads the active list of the given type. Items are then added in that order, which keeps
        ' them aligned with _Pessoal.
        _Pessoal = New PessoalService().DaListaPessoal(True, Tipo)
        LstPessoal.Items.Clear()
        For Each p In _Pessoal
            ' Only the person whose key equals IdFuncionario comes checked. An id not in the list
            ' leaves every item unchecked.
            LstPessoal.Items.Add(p.NumProcesso & " - " & p.Nome, p.PK_Pessoal = IdFuncionario)
        Next
    End Sub

    Private Sub ChkTodos_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkTodos.CheckedChanged
        For i = 0 To LstPessoal.Items.Count - 1
            LstPessoal.SetItemChecked(i, ChkTodos.Checked)
        Next
    End Sub

    Private Sub BtImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtImprimir.Click
        ' Checked indices map straight into _Pessoal, so the chosen people come out in list order.
        Dim Escolhidos = LstPessoal.CheckedIndices.Cast(Of Integer).Select(Function(i) _Pessoal(i)).ToList
        ' With nothing checked, a message shows, the form stays open and PodeImprimir is not
        ' raised.
        If Escolhidos.Count = 0 Then
            MostraMessageBox("Impressões", "Não indicou nenhum docente")
            Exit Sub
        End If
        Close()
        RaiseEvent PodeImprimir(Escolhidos, ChkWord.Checked)
    End Sub

End Class
