Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs

''' <summary>For PE031c: the people of the annual IRS file whose statements are printed (all ticked at first), and Word instead of PDF.</summary>
Public Class EscolherDadosP031c
    Inherits InovarMais.Core.Web.FormBase

    Friend WithEvents LstPessoas As New CheckedListBox With {.Left = 10, .Top = 10, .Width = 360, .Height = 200, .CheckOnClick = True}
    Friend WithEvents ChkWord As New CheckBox With {.Left = 10, .Top = 220, .Width = 100, .Text = "Word"}
    Friend WithEvents BtImprimir As New Button With {.Left = 290, .Top = 220, .Width = 80, .Text = "Imprimir"}
    ''' <summary>
    ''' Every line passed in, kept so the chosen people's lines can be returned whole.
    ''' </summary>
    Private _Linhas As New List(Of DTOLinhaFicheiroIRS)
    ''' <summary>
    ''' One key per person, in the order the list items are added, so list item i stands for
    ''' _Pessoas(i).
    ''' </summary>
    Private _Pessoas As New List(Of Integer)

    Public Event PodeImprimirIRS(ByVal L As List(Of DTOLinhaFicheiroIRS), ByVal ImpWord As Boolean)

    Public Sub New()
        Text = "Declarações de IRS"
        ClientSize = New Size(380, 254)
        Controls.AddRange({LstPessoas, ChkWord, BtImprimir})
    End Sub

    Public Sub PopulateForm(ByVal Linhas As List(Of DTOLinhaFicheiroIRS))
        _Linhas = Linhas
        ' Several lines of one person collapse into one entry: lines for people 7, 7 and 9 give
        ' {7, 9} and two items.
        _Pessoas = Linhas.Select(Function(l) l.FK_Pessoal).Distinct.ToList
        LstPessoas.Items.Clear()
        For Each pk In _Pessoas
            ' The NIF and name shown come from that person's first line.
            Dim l = Linhas.First(Function(x) x.FK_Pessoal = pk)
            LstPessoas.Items.Add(l.NIF_Funcionario & " - " & l.Nome_Funcionario, True)
        Next
    End Sub

    Private Sub BtImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtImprimir.Click
        ' Checked positions are mapped back to keys through _Pessoas.
        Dim Escolhidos = LstPessoas.CheckedIndices.Cast(Of Integer).Select(Function(i) _Pessoas(i)).ToList
        If Escolhidos.Count = 0 Then
            MostraMessageBox("Impressões", "Não seleccionou nenhum Funcionário/Docente")
            Exit Sub
        End If
        Close()
        ' Sends every line of each chosen person, in the order the lines were passed in. In the
        ' example above, ticking only 9 sends just 9's line.
        RaiseEvent PodeImprimirIRS(_Linhas.Where(Function(l) Escolhidos.Contains(l.FK_Pessoal)).ToList, ChkWord.Checked)
    End Sub

End Class
