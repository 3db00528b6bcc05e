Imports System.Web
Imports InovarMais.Core
Imports Pessoal.Vars
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal

''' <summary>Diversos » Auxílios: the one-off fixes as MenuAuxilios' handlers and their dialogs run them.</summary>
Public Class DiversosTests

    Private Const Pessoa As Integer = 96001

    Private Shared Sub Sessao()
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Variaveis.CarregamentoInfoAcessosPorPerfil()
        Variaveis.CarregaVariaveisGlobais()
    End Sub

    Private Shared Sub Limpa()
        SQL.X(SQL.BdItem.Pessoal,
            "DELETE FROM VencimentosAbonos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Pessoal = @p);" &
            "DELETE FROM VencimentosDescontos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Pessoal = @p);" &
            "DELETE FROM Vencimentos WHERE FK_Pessoal = @p; DELETE FROM VencimentosLOG WHERE FK_Pessoal = @p;" &
            "DELETE FROM PessoalDescontos WHERE IDFuncionario = @p; DELETE FROM PessoalTempoServico WHERE IDFuncionario = @p; DELETE FROM Pessoal WHERE PK_Pessoal = @p;", SQL.Parameter("p", Pessoa))
    End Sub

    ''' <summary>The user answers Sim in the last confirmation box.</summary>
    Private Shared Sub Sim()
        Dim msg = System.Windows.Forms.Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().Last()
        msg.Controls.OfType(Of System.Windows.Forms.Control)().SelectMany(Function(c) c.Controls.OfType(Of System.Windows.Forms.Button)().Concat({TryCast(c, System.Windows.Forms.Button)})).First(Function(b) b IsNot Nothing AndAlso b.Text.Contains("Sim")).PerformClick()
    End Sub

    ''' <summary>Waits, handling the screen's messages, for the message box whose text starts with inicio; closes the boxes.</summary>
    Private Shared Function EsperaMensagem(inicio As String) As Boolean
        Dim ate = Date.Now.AddSeconds(20)
        Do While Date.Now < ate
            System.Windows.Forms.Application.DoEvents()
            If System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Any(Function(m) m.ConteudoMensagem.StartsWith(inicio)) Then
                For Each m In System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList() : m.Close() : Next
                Return True
            End If
            Threading.Thread.Sleep(20)
        Loop
        Return False
    End Function

    Private Shared Function Botao(f As Gizmox.WebGUI.Forms.Form, nome As String) As System.Windows.Forms.Button
        Return CType(f.Controls.Find(nome, True).Single(), System.Windows.Forms.Button)
    End Function

    Private Shared Function Grelha(f As Gizmox.WebGUI.Forms.Form, nome As String) As Gizmox.WebGUI.Forms.DataGridView
        Return CType(f.Controls.Find(nome, True).Single(), Gizmox.WebGUI.Forms.DataGridView)
    End Function

    ''' <summary>
    ''' btAlterarAtividade519 → JAlterarAtividade519: a month without salaries is refused and nothing changes; the ticked additional
    ''' month's salaries go to activity 519 and its payroll sheet gets their totals again.
    ''' </summary>
    <Fact>
    Public Sub Atividade519_MesesAdicionais()
        Sessao()
        Limpa()
        Dim escola = UserHelper.IDDaEscola
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = 2026 AND Mes IN (14, 15);" &
              "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc) VALUES (@p, 'Ana Auxilio', 96001);" &
              "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) VALUES (@e, @p, 2026, 14, 111, 190, 1000, 200, 800, NOW());" &
              "INSERT INTO FolhasVencimentos (Fk_Escola, Ano, Mes, FonteFinanciamento, ValorIliquido) VALUES (@e, 2026, 14, 111, 0)", SQL.Parameter("e", escola), SQL.Parameter("p", Pessoa))
        Dim actividade = Function() CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT Actividade FROM Vencimentos WHERE FK_Pessoal = @p", SQL.Parameter("p", Pessoa)).Rows(0)(0))
        Try
            Dim corre = Sub(mes As Integer)
                            Dim j As New JAlterarAtividade519
                            j.PopulateForm(New Dictionary(Of Integer, String) From {{14, "Agosto (14)"}, {15, "Agosto (15)"}})
                            j.Show()
                            For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In Grelha(j, "DGMeses").Rows
                                r.Cells(1).Value = (CInt(r.Tag) = mes)
                            Next
                            Botao(j, "btnAplicar").PerformClick()
                            Sim()
                        End Sub
            corre(15)
            Assert.True(EsperaMensagem("Não foi possível recalcular porque:"))
            Assert.Equal(190, actividade())
            corre(14)
            Assert.True(EsperaMensagem("Atividade alterada."))
            Assert.Equal(519, actividade())
            Assert.Equal(1000D, CDec(SQL.Q(SQL.BdItem.Pessoal, "SELECT ValorIliquido FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = 2026 AND Mes = 14", SQL.Parameter("e", escola)).Rows(0)(0)))
        Finally
            Limpa()
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = 2026 AND Mes IN (14, 15)", SQL.Parameter("e", escola))
        End Try
    End Sub

End Class
