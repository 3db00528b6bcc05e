Imports System.Web
Imports InovarMais.Core
Imports Pessoal.Vars

''' <summary>Diversos » Auxílios: the AEC record duplication and the deleted processes, as MenuAuxilios and JFuncionariosApagados run them.</summary>
Public Class AuxiliosTests

    ''' <summary>
    ''' The key inserted as PK_Pessoal; both tests also store 96101 as Numproc, and the duplication
    ''' test types it into the process box, so these values must stay equal.
    ''' </summary>
    Private Const Pessoa As Integer = 96101

    ''' <summary>
    ''' Builds a test HTTP context with an admin session, then loads access profiles and global
    ''' variables; each test calls it first so the screens find a logged-in user.
    ''' </summary>
    Private Shared Sub Sessao()
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Variaveis.CarregamentoInfoAcessosPorPerfil()
        Variaveis.CarregaVariaveisGlobais()
    End Sub

    Private Shared Sub Limpa()
        ' Deletes the test row and every copy linked to it in PessoalDuplicacaoAEC before deleting
        ' the link rows, because the copies are found through those links.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = @p OR PK_Pessoal IN (SELECT FK_PessoalDuplicado FROM PessoalDuplicacaoAEC WHERE FK_PessoalOrigem = @p);" &
              "DELETE FROM PessoalDuplicacaoAEC WHERE FK_PessoalOrigem = @p", SQL.Parameter("p", Pessoa))
    End Sub

    Private Shared Sub Sim()
        ' Takes the most recently opened yes/no box, which is the confirmation raised by the click
        ' just made.
        Dim msg = System.Windows.Forms.Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().Last()
        ' Searches the box's children and their children for a button whose text contains "Sim"
        ' and clicks it; if there is none, First throws.
        msg.Controls.OfType(Of System.Windows.Forms.Control)().SelectMany(Function(c) c.Controls.OfType(Of System.Windows.Forms.Button)().Concat({TryCast(c, System.Windows.Forms.Button)})).First(Function(b) b IsNot Nothing AndAlso b.Text.Contains("Sim")).PerformClick()
    End Sub

    ''' <summary>True when a message box starting with inicio is open; closes the boxes.</summary>
    Private Shared Function Mensagem(inicio As String) As Boolean
        ' Lets pending window messages run so that a box shown by the last click appears in
        ' OpenForms.
        System.Windows.Forms.Application.DoEvents()
        Dim m = System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Any(Function(x) x.ConteudoMensagem.StartsWith(inicio))
        ' Closes every OK box, not only the matching one, so later checks start clean; ToList
        ' copies the list first because closing changes OpenForms.
        For Each b In System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList() : b.Close() : Next
        Return m
    End Function

    ''' <summary>btDuplicarFicha: the record is copied once under a new process number; a second duplication is refused.</summary>
    <Fact>
    Public Sub DuplicarFichaAEC()
        Sessao()
        Limpa()
        ' Numproc 96101 is the process number typed into txtProcessoDuplicarFicha below.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc) VALUES (@p, 'Rui Duplicado', 96101)", SQL.Parameter("p", Pessoa))
        Dim menu As New MenuAuxilios
        Try
            menu.PopulateForm()
            menu.Controls.Find("txtProcessoDuplicarFicha", True).Single().Text = "96101"
            Dim bt = CType(menu.Controls.Find("btDuplicarFicha", True).Single(), System.Windows.Forms.Button)
            bt.PerformClick()
            ' Answers the duplication question; the success message is checked only after that.
            Sim()
            Assert.True(Mensagem("Ficha duplicada com sucesso"))
            Dim dup = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.Nome, p.Numproc FROM PessoalDuplicacaoAEC d JOIN Pessoal p ON p.PK_Pessoal = d.FK_PessoalDuplicado WHERE d.FK_PessoalOrigem = @p", SQL.Parameter("p", Pessoa))
            Assert.Equal(1, dup.Rows.Count)
            Assert.Equal("Rui Duplicado", CStr(dup.Rows(0)(0)))
            ' The copy keeps the name but must get a different process number.
            Assert.NotEqual(96101, CInt(dup.Rows(0)(1)))
            ' A second click for the same process must be refused, because a PessoalDuplicacaoAEC
            ' row for it now exists.
            bt.PerformClick()
            Assert.True(Mensagem("Já foi criada uma Duplicação"))
        Finally
            ' Disposes the form and removes the rows even when an assertion fails.
            menu.Dispose()
            Limpa()
        End Try
    End Sub

    ''' <summary>JFuncionariosApagados: a deleted process is listed and, ticked and confirmed, is back in the lists.</summary>
    <Fact>
    Public Sub ReativarProcessoApagado()
        Sessao()
        Limpa()
        ' Apagado = 1 is what lists this row among the deleted processes.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, Apagado) VALUES (@p, 'Eva Apagada', 96101, 1)", SQL.Parameter("p", Pessoa))
        Dim j As New JFuncionariosApagados
        Try
            j.PopulateForm()
            j.Show()
            Dim g = CType(j.Controls.Find("DGListaProfessores", True).Single(), Gizmox.WebGUI.Forms.DataGridView)
            ' Cell 1 holds the name; Single fails if the person is missing or listed twice.
            Dim linha = g.Rows.Cast(Of Gizmox.WebGUI.Forms.DataGridViewRow)().Single(Function(r) CStr(r.Cells(1).Value) = "Eva Apagada")
            ' Ticks the row's check column so that btOk acts on it.
            linha.Cells("dgtExpImp").Value = True
            CType(j.Controls.Find("btOk", True).Single(), System.Windows.Forms.Button).PerformClick()
            Sim()
            ' The process counts as reactivated when Apagado is back to 0 for the key.
            Assert.Equal(0, CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT Apagado FROM Pessoal WHERE PK_Pessoal = @p", SQL.Parameter("p", Pessoa)).Rows(0)(0)))
        Finally
            j.Dispose()
            Limpa()
        End Try
    End Sub

End Class
