Imports Gizmox.WebGUI.Forms

''' <summary>Asks which staff paid in the year the IRS declaration covers and, where offered, Word, the A3/A4 split and one global withholding line.</summary>
Public Class EscolherFuncionariosIRS
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>The staff member chosen on the screen behind, checked first.</summary>
    Public Property idFuncionario As Integer

    Friend WithEvents LstPessoal As New CheckedListBox With {.Left = 10, .Top = 10, .Width = 360, .Height = 240, .CheckOnClick = True}
    Friend WithEvents ChkTodos As New CheckBox With {.Left = 10, .Top = 256, .Width = 100, .Text = "Todos"}
    Friend WithEvents ChkWord As New CheckBox With {.Left = 120, .Top = 256, .Width = 80, .Text = "Word"}
    Friend WithEvents ChkDividirA3A4 As New CheckBox With {.Left = 10, .Top = 282, .Width = 150, .Text = "Dividir A3/A4"}
    Friend WithEvents ChkRetencaoGlobal As New CheckBox With {.Left = 170, .Top = 282, .Width = 200, .Text = "Retenção global"}
    Friend WithEvents BtImprimir As New Button With {.Left = 290, .Top = 308, .Width = 80, .Text = "Imprimir"}
    ''' <summary>
    ''' Staff keys in the same order as LstPessoal's items, so item i belongs to _PKs(i);
    ''' BtImprimir_Click relies on this, which is why both are cleared and filled together.
    ''' </summary>
    Private _PKs As New List(Of Integer)

    ''' <summary>
    ''' L holds the ticked staff keys in list order; the three flags are the check boxes' states as
    ''' they stand when the button is pressed.
    ''' </summary>
    Event PodeImprimirIRS(ByVal L As List(Of Integer), ByVal ImpWord As Boolean, ByVal DividirA3A4 As Boolean, ByVal ImpRetencaoGlobal As Boolean)

    Public Sub New()
        Text = "Declaração de IRS"
        ClientSize = New Size(380, 342)
        Controls.AddRange({LstPessoal, ChkTodos, ChkWord, ChkDividirA3A4, ChkRetencaoGlobal, BtImprimir})
    End Sub

    ''' <summary>The staff with a salary processed in the year Ano; MostraOpcoes offers Word, the split and the global line.</summary>
    Public Sub PopulateForm(ByVal Ano As Integer, ByVal MostraOpcoes As Boolean)
        ' Hidden check boxes still report Checked, and BtImprimir_Click passes that value on
        ' whether or not they were shown.
        ChkWord.Visible = MostraOpcoes : ChkDividirA3A4.Visible = MostraOpcoes : ChkRetencaoGlobal.Visible = MostraOpcoes
        ' The keys from two DaListaPessoal calls, one with True and one with False, are joined and
        ' passed with the school and year; only the Keys of the result are read.
        Dim Pagos = New InovarServices.Pessoal.ImpressoesService().ImprimirMapa031(UserHelper.IDDaEscola, Ano, New InovarServices.Pessoal.PessoalService().DaListaPessoal(True, 3).Concat(New InovarServices.Pessoal.PessoalService().DaListaPessoal(False, 3)).Select(Function(p) p.PK_Pessoal).ToList)
        LstPessoal.Items.Clear()
        _PKs.Clear()
        For Each Chave In Pagos.Keys
            ' Each key carries at least three '#'-separated parts: "42#Nome#Cargo" gives key 42
            ' and the item "Nome (Cargo)"; fewer parts or a non-numeric first part make the loop
            ' throw.
            Dim Partes = Chave.Split("#"c)
            _PKs.Add(CInt(Partes(0)))
            ' The second argument sets the item's checked state, so only the row whose key equals
            ' idFuncionario starts ticked.
            LstPessoal.Items.Add(Partes(1) & " (" & Partes(2) & ")", CInt(Partes(0)) = idFuncionario)
        Next
    End Sub

    Private Sub ChkTodos_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkTodos.CheckedChanged
        For i = 0 To LstPessoal.Items.Count - 1
            LstPessoal.SetItemChecked(i, ChkTodos.Checked)
        Next
    End Sub

    Private Sub BtImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtImprimir.Click
        ' CheckedIndices are positions in the list, mapped through _PKs to staff keys.
        Dim L = LstPessoal.CheckedIndices.Cast(Of Integer).Select(Function(i) _PKs(i)).ToList
        If L.Count = 0 Then
            MostraMessageBox("Impressões", "Não indicou nenhum funcionário")
            Exit Sub
        End If
        ' The form is closed before the event, so handlers run after it is gone.
        Close()
        RaiseEvent PodeImprimirIRS(L, ChkWord.Checked, ChkDividirA3A4.Checked, ChkRetencaoGlobal.Checked)
    End Sub

End Class
