Imports InovarServices.DALDTOsPESSOAL

''' <summary>Picks the staff of the month's multi-currency bank file whose lines go into a BCI file: all are ticked; Confirmar hands on the ticked ones.</summary>
Public Class JEscolasMultiMoeda
    Inherits Gizmox.WebGUI.Forms.Form

    Public Event EscolheuEscola(ByVal Lpks As List(Of Integer))

    Private ReadOnly lista As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
    Private ReadOnly btConfirmar As New Button With {.Text = "Confirmar", .Dock = DockStyle.Bottom}
    ''' <summary>
    ''' Runs parallel to lista's items: pks(i) is the staff key of item i. For that reason both are
    ''' cleared and filled together.
    ''' </summary>
    Private ReadOnly pks As New List(Of Integer)

    Public Sub New()
        Text = "Escolher Funcionários/Docentes"
        Width = 420 : Height = 480
        Controls.Add(lista)
        Controls.Add(btConfirmar)
        AddHandler btConfirmar.Click, AddressOf Confirmar
    End Sub

    Public Sub PopulateForm(ByVal Linhas As List(Of DTOLinhaFicheiroBancoMultiMoeda))
        lista.Items.Clear() : pks.Clear()
        ' Keeps the first line of each staff key, so a person with several lines appears once.
        ' Entries are ordered by name and start ticked.
        For Each l In Linhas.GroupBy(Function(x) x._FKPessoal).Select(Function(g) g.First()).OrderBy(Function(x) x._NomeFuncionario)
            pks.Add(l._FKPessoal)
            lista.Items.Add(l._NumeroProcesso & " - " & l._NomeFuncionario, True)
        Next
    End Sub

    Private Sub Confirmar(sender As Object, e As EventArgs)
        ' Maps each ticked index back through pks. With nothing ticked, the event still fires with
        ' an empty list.
        RaiseEvent EscolheuEscola(lista.CheckedIndices.Cast(Of Integer)().Select(Function(i) pks(i)).ToList())
        Close()
    End Sub

End Class
