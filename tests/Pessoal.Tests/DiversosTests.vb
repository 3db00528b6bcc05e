Imports System.Web
Imports InovarMais.Core
Imports Pessoal.Vars
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal

''' <summary>Diversos » Auxílios: the one-off fixes as MenuAuxilios' handlers and their dialogs run them.</summary>
Public Class DiversosTests

    ''' <summary>
    ''' This key is used for the test person in Pessoal and in every table that points to it. Limpa
    ''' and all the setups use it.
    ''' </summary>
    Private Const Pessoa As Integer = 96001

    ''' <summary>
    ''' Builds a fresh HTTP context with a session for the administrator account, then loads access
    ''' rights and global variables. The context must exist first, since the session value is stored
    ''' on it.
    ''' </summary>
    Private Shared Sub Sessao()
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Variaveis.CarregamentoInfoAcessosPorPerfil()
        Variaveis.CarregaVariaveisGlobais()
        ' A message left open by an earlier test is modal and would take the clicks of this one.
        For Each m In System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList() : m.Close() : Next
    End Sub

    Private Shared Sub Limpa()
        ' Deletes the person's rows, run at the start and in Finally of each test. The allowance
        ' and deduction lines are found through a subquery on Vencimentos, so they are deleted
        ' before the Vencimentos rows; otherwise the subquery would find nothing and leave them
        ' behind.
        SQL.X(SQL.BdItem.Pessoal,
            "DELETE FROM VencimentosAbonos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Pessoal = @p);" &
            "DELETE FROM VencimentosDescontos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Pessoal = @p);" &
            "DELETE FROM Vencimentos WHERE FK_Pessoal = @p; DELETE FROM VencimentosLOG WHERE FK_Pessoal = @p;" &
            "DELETE FROM PessoalDescontos WHERE IDFuncionario = @p; DELETE FROM PessoalTempoServico WHERE IDFuncionario = @p; DELETE FROM Pessoal WHERE PK_Pessoal = @p;", SQL.Parameter("p", Pessoa))
    End Sub

    ''' <summary>The user answers Sim in the last confirmation box.</summary>
    Private Shared Sub Sim()
        ' Waits up to 10 seconds, pumping messages, because the question box may open only while
        ' the click's handlers are being processed.
        Dim ate = Date.Now.AddSeconds(10)
        Do While Not System.Windows.Forms.Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().Any() AndAlso Date.Now < ate
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ' When several questions are open, the last one in OpenForms is answered.
        Dim msg = System.Windows.Forms.Application.OpenForms.OfType(Of MyYesOrNoMessageBox)().LastOrDefault()
        ' On a timeout, the failure lists every open form, marks the disabled ones and shows the
        ' text of open OK messages, so the message shows what took the place of the question.
        If msg Is Nothing Then Throw New Xunit.Sdk.XunitException("No yes/no question; open: " & String.Join(", ", System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Select(Function(f) f.GetType().Name & If(f.Enabled, "", " (disabled)") & If(TypeOf f Is MyOKMessageBox, " " & CType(f, MyOKMessageBox).ConteudoMensagem, ""))))
        ' Buttons are searched among the box's direct children and one level below. The first
        ' button whose text contains Sim is clicked.
        msg.Controls.OfType(Of System.Windows.Forms.Control)().SelectMany(Function(c) c.Controls.OfType(Of System.Windows.Forms.Button)().Concat({TryCast(c, System.Windows.Forms.Button)})).First(Function(b) b IsNot Nothing AndAlso b.Text.Contains("Sim")).PerformClick()
    End Sub

    ''' <summary>Waits, handling the screen's messages, for the message box whose text starts with inicio; closes the boxes.</summary>
    Private Shared Function EsperaMensagem(inicio As String) As Boolean
        ' Waits up to 20 seconds, pumping messages, and returns False if no matching message
        ' appears.
        Dim ate = Date.Now.AddSeconds(20)
        Do While Date.Now < ate
            System.Windows.Forms.Application.DoEvents()
            If System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Any(Function(m) m.ConteudoMensagem.StartsWith(inicio)) Then
                ' Every OK box is closed, not only the matching one, so none stays open to take
                ' the next test's clicks.
                For Each m In System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList() : m.Close() : Next
                Return True
            End If
            Threading.Thread.Sleep(20)
        Loop
        Return False
    End Function

    Private Shared Function Botao(f As Gizmox.WebGUI.Forms.Form, nome As String) As System.Windows.Forms.Button
        ' Find with True searches nested controls, and Single fails if the name is missing or
        ' repeated.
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
        ' Setup: one salary, for month 14 only, with activity 190 and totals 1000/200/800, plus a
        ' month-14 sheet with ValorIliquido 0. Month 15 gets no salary, and the sheets of both
        ' months are cleared first.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = 2026 AND Mes IN (14, 15);" &
              "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc) VALUES (@p, 'Ana Auxilio', 96001);" &
              "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) VALUES (@e, @p, 2026, 14, 111, 190, 1000, 200, 800, NOW());" &
              "INSERT INTO FolhasVencimentos (Fk_Escola, Ano, Mes, FonteFinanciamento, ValorIliquido) VALUES (@e, 2026, 14, 111, 0)", SQL.Parameter("e", escola), SQL.Parameter("p", Pessoa))
        ' Queried again at each call, so it shows the activity after each run.
        Dim actividade = Function() CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT Actividade FROM Vencimentos WHERE FK_Pessoal = @p", SQL.Parameter("p", Pessoa)).Rows(0)(0))
        Try
            Dim corre = Sub(mes As Integer)
                            Dim j As New JAlterarAtividade519
                            ' Each grid row's Tag holds a month key from this dictionary, which
                            ' the loop below compares with mes.
                            j.PopulateForm(New Dictionary(Of Integer, String) From {{14, "Agosto (14)"}, {15, "Agosto (15)"}})
                            j.Show()
                            For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In Grelha(j, "DGMeses").Rows
                                ' Ticks the requested month's row and unticks the other.
                                r.Cells(1).Value = (CInt(r.Tag) = mes)
                            Next
                            Botao(j, "btnAplicar").PerformClick()
                            ' The apply asks for confirmation before it changes anything, answered
                            ' here with Sim.
                            Sim()
                        End Sub
            ' Month 15 has no salaries, so the change is refused and the activity stays 190.
            corre(15)
            Assert.True(EsperaMensagem("Não foi possível recalcular porque:"))
            Assert.Equal(190, actividade())
            ' Month 14 then succeeds: the salary moves to activity 519, and the sheet's
            ' ValorIliquido becomes 1000, the salary's TotalAbonos.
            corre(14)
            Assert.True(EsperaMensagem("Atividade alterada."))
            Assert.Equal(519, actividade())
            Assert.Equal(1000D, CDec(SQL.Q(SQL.BdItem.Pessoal, "SELECT ValorIliquido FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = 2026 AND Mes = 14", SQL.Parameter("e", escola)).Rows(0)(0)))
        Finally
            ' Closes dialogs left open by a failing step so they cannot take later tests' clicks.
            For Each f In System.Windows.Forms.Application.OpenForms.OfType(Of JAlterarAtividade519)().ToList() : f.Close() : Next
            Limpa()
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = 2026 AND Mes IN (14, 15)", SQL.Parameter("e", escola))
        End Try
    End Sub

    ''' <summary>
    ''' btCodigo00CGA → JColocarCodigoCGA00: the month's salaries without code 00, each under its process number, with the previous
    ''' month's base pay and reduction rate and the month's base pay, the base-pay lines paid (the month's typed in the base editor: header 0).
    ''' </summary>
    <Fact>
    Public Sub CodigoCGA00_ListaProcessos()
        Sessao()
        Limpa()
        Dim escola = UserHelper.IDDaEscola
        ' The process number, 96101, differs from the key 96001, so the first cell proves the
        ' process number is shown. Month 3 has base pay 0; month 2 has base 900 and rate 0.035.
        ' The ND10 line is 1010 in month 3 and 900 in month 2.
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc) VALUES (@p, 'Ana Auxilio', 96101);" &
              "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, FK_Vinculo, VencimentoBase, TaxaReducaoSalarial, TotalReceber, DataCriacao) " &
              "VALUES (@e, @p, 2031, 3, 111, 190, 1, 0, 0, 800, NOW()), (@e, @p, 2031, 2, 111, 190, 1, 900, 0.035, 800, NOW());" &
              "INSERT INTO VencimentosAbonos (FK_Vencimento, FK_Abono, Valor) SELECT v.PK_Vencimento, r.Pk_TabelaRubrica, IF(v.Mes = 3, 1010, 900) " &
              "FROM Vencimentos v, TabelaRubrica r WHERE v.FK_Pessoal = @p AND r.CodigoInterno = 'ND10'", SQL.Parameter("e", escola), SQL.Parameter("p", Pessoa))
        Dim j As New JColocarCodigoCGA00
        Try
            j.PopulateForm(2031, 3, New AuxiliosService().GetVencimentosParaCodigosCGA00(escola, 2031, 3))
            ' Single: only the month-3 salary is listed.
            Dim linha = Grelha(j, "DGAbonos").Rows.Cast(Of Gizmox.WebGUI.Forms.DataGridViewRow).Single()
            Assert.Equal({96101, 900, 0.035, 1010}, {0, 2, 3, 4}.Select(Function(c) CDbl(linha.Cells(c).Value)))
        Finally
            j.Dispose()
            Limpa()
        End Try
    End Sub

    ''' <summary>
    ''' btVencJan2013 → JRecalculaVencNovasTabelasIRS: after the year's IRS table changes, the January salary shows its saved and new IRS;
    ''' ticked and saved, it holds the new IRS and totals and is no longer offered for that fix.
    ''' </summary>
    <Fact>
    Public Sub RecalculoIRS_NovasTabelas()
        Sessao()
        Limpa()
        Dim escola = UserHelper.IDDaEscola
        Const Op As String = "Auxilio Recalculo IRS JANEIRO 2013"
        Dim vs As New VencimentosService
        ' Saves a January salary whose IRS, under the table as first inserted, is 160: 1636.36 ×
        ' 22% − 200 ≈ 160.
        Dim pk = VencimentoComIRS(escola, 1)
        Dim irs = Function() vs.LeVencimentoGravado(pk).Vencimentos_Descontos.Single(Function(d) d.Tipo_Desconto = 5).Valor_Desconto
        Assert.Equal(160.0, irs())
        ' Raising the 2000 bracket to 25% gives 1636.36 × 25% − 200 = 209.09.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE TabelaIRS SET Taxa = 25 WHERE Ano = 2013 AND Limite = 2000")
        Try
            Dim s As New AuxiliosService
            ' The keys passed in are the salaries still offered for the operation named Op. The
            ' saved salary must drop out of that list afterwards.
            Dim lista = s.RecalculaIRS_NovasTabelasIRS(escola, 2013, 1, 1, s.GetFKVencimentoParaRecalcularVenc(2013, 1, Op), False, "", "", Nothing, UserHelper.EscolaNIFEscola)
            Dim dto = lista.Single(Function(x) x.PK_Vencimento = pk)
            ' Outras_Observacoes holds the saved and the new IRS joined by ##. Commas are replaced
            ' so the check works with either decimal separator.
            Assert.Equal("160##209.09", dto.Outras_Observacoes.Replace(",", "."))
            Dim j As New JRecalculaVencNovasTabelasIRS
            j.PopulateForm(2013, 1, lista)
            j.Show()
            For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In Grelha(j, "DGAbonos").Rows
                ' The last column is ticked only on the row whose Tag is this same DTO object
                ' (reference comparison).
                r.Cells(r.Cells.Count - 1).Value = (r.Tag Is dto)
            Next
            Botao(j, "btnGravar").PerformClick()
            Sim()
            Dim ate = Date.Now.AddSeconds(20)
            ' Polls for up to 20 seconds, pumping messages, until the saved IRS reads 209.09.
            Do While irs() <> 209.09 AndAlso Date.Now < ate
                System.Windows.Forms.Application.DoEvents() : Threading.Thread.Sleep(20)
            Loop
            Assert.Equal(209.09, irs())
            ' The amount to receive drops by the new IRS: 1636.36 − 209.09 = 1427.27, compared to
            ' two decimals.
            Assert.Equal(1636.36 - 209.09, vs.LeVencimentoGravado(pk).Vencimentos_DadosFunc.Total_Receber, 2)
            Assert.DoesNotContain(pk, s.GetFKVencimentoParaRecalcularVenc(2013, 1, Op))
            j.Close()
        Finally
            Limpa()
            ' Removes the index and IRS rows inserted by VencimentoComIRS.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM TabelaIndices WHERE Ano = 2013 AND Indice = 96167; DELETE FROM TabelaIRS WHERE Ano = 2013")
        End Try
    End Sub

    ''' <summary>A teacher's salary of month Mes (of 2013: 160 of IRS, 22% less 200 on 1636.36) saved with deduction Desconto by the payroll's own calculation.</summary>
    Private Shared Function VencimentoComIRS(escola As Integer, Mes As Integer, Optional Ano As Integer = 2013, Optional Desconto As Integer = 5) As Integer
        ' Removes the index and IRS rows of an earlier run before inserting them again. The person
        ' gets index 96167 worth 1800 for Ano, the three brackets, and deduction Desconto.
        SQL.X(SQL.BdItem.Pessoal,
            "DELETE FROM TabelaIndices WHERE Indice = 96167; DELETE FROM TabelaIRS WHERE Ano = 2013;" &
            "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc, Docente, Vinculo, Indice, TotalDependentes, TitularesIRS) VALUES (@p, 'Rui Auxilio', 96001, 'S', 1, 96167, 0, 2);" &
            "INSERT INTO PessoalTempoServico (IDFuncionario, DataInicio, Horario_Completo, Horario_FF111) VALUES (@p, '2012-09-01', 22, 20);" &
            "INSERT INTO TabelaIndices (Ano, Docente, Indice, Valor) VALUES (@ano, 1, 96167, 1800);" &
            "INSERT INTO TabelaIRS (Ano, Tabela, Limite, Taxa, ParcelaAbater, ParcelaDependente) VALUES (2013, 1, 900, 0, 0, 0), (2013, 1, 2000, 22, 200, 20), (2013, 1, 999999, 35, 450, 20);" &
            "INSERT INTO PessoalDescontos (IDFuncionario, FK_Desconto) VALUES (@p, @d);", SQL.Parameter("p", Pessoa), SQL.Parameter("ano", Ano), SQL.Parameter("d", Desconto))
        Dim vs As New VencimentosService
        ' The salary is calculated by the payroll service for month 1 of Ano, then saved under
        ' Mes. The saved key is returned.
        Dim v = vs.DaVencimentoFuncionario(escola, Pessoa, Ano, 1, FFService.GetFF_111(Ano, ""), Nothing, -1, True, "PROCESSAMENTO NORMAL", 0, "", False, -1, False, Nothing, "", False)
        Return vs.GravaVencimento(v, escola, Ano, Mes, 111, 190, "admin", "")
    End Function

    ''' <summary>
    ''' btRecalcularIRSMesAdicionalExames → JRecalculaIRSMesAdicionalExames as JSelecionaMesesRecalculoIRSExames opens it: the additional month
    ''' with salaries is offered; after the IRS table changes, its salary shows the new IRS and, ticked and saved, holds it, and the month's sheet its totals.
    ''' </summary>
    <Fact>
    Public Sub RecalculoIRS_MesAdicional()
        Sessao()
        Limpa()
        Dim escola = UserHelper.IDDaEscola
        Dim vs As New VencimentosService
        Dim pk = VencimentoComIRS(escola, 14)
        Dim irs = Function() vs.LeVencimentoGravado(pk).Vencimentos_Descontos.Single(Function(d) d.Tipo_Desconto = 5).Valor_Desconto
        ' A month-14 sheet with ValorLiquido 0 lets the loop below detect when the save has
        ' written its totals.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE TabelaIRS SET Taxa = 25 WHERE Ano = 2013 AND Limite = 2000; DELETE FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = 2013;" &
              "INSERT INTO FolhasVencimentos (Fk_Escola, Ano, Mes, FonteFinanciamento, ValorLiquido) VALUES (@e, 2013, 14, 111, 0)", SQL.Parameter("e", escola))
        Try
            Dim s As New AuxiliosService
            ' Keeping only the month built here lets Single hold whatever other months exist.
            Dim meses = s.GetMesesAdicionaisRecalculoIRS(escola).Where(Function(m) m.Ano = 2013 AndAlso m.Mes = 14).ToList()
            Assert.Single(meses)
            Dim res As New JRecalculaIRSMesAdicionalExames()
            ' The form is filled with Item1 of the recalculation's result.
            res.PopulateForm(meses, s.RecalculaIRSMesesAdicionais(escola, meses, New List(Of Integer), False, True, True, "", "", Nothing).Item1)
            res.Show()
            ' The row is found through the salary key of the DTO in its Tag.
            Dim linha = Grelha(res, "DGResultado").Rows.Cast(Of Gizmox.WebGUI.Forms.DataGridViewRow)().Single(Function(r) CType(r.Tag, InovarServices.DALDTOsPESSOAL.DTORecalculoIRSMesAdicional).PK_Vencimento = pk)
            Assert.Equal(209.09, CType(linha.Tag, InovarServices.DALDTOsPESSOAL.DTORecalculoIRSMesAdicional).IRS_Recalculado)
            linha.Cells(linha.Cells.Count - 1).Value = True
            Botao(res, "btnGravar").PerformClick()
            Sim()
            Dim folha = Function() CDec(SQL.Q(SQL.BdItem.Pessoal, "SELECT ValorLiquido FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = 2013 AND Mes = 14", SQL.Parameter("e", escola)).Rows(0)(0))
            Dim ate = Date.Now.AddSeconds(20)
            ' Polls until the sheet's ValorLiquido is no longer 0.
            Do While folha() = 0 AndAlso Date.Now < ate
                System.Windows.Forms.Application.DoEvents() : Threading.Thread.Sleep(20)
            Loop
            Assert.Equal(209.09, irs())
            ' The expected net is 1636.36 − 209.09 = 1427.27, rounded to cents to match the
            ' Decimal column.
            Assert.Equal(CDec(Math.Round(1636.36 - 209.09, 2)), folha())
            res.Close()
        Finally
            Limpa()
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM TabelaIndices WHERE Ano = 2013 AND Indice = 96167; DELETE FROM TabelaIRS WHERE Ano = 2013; DELETE FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = 2013", SQL.Parameter("e", escola))
        End Try
    End Sub

    ''' <summary>
    ''' btRecalcularCGA → JRecalculaVencCGA: a May 2023 salary saved with a CGA other than today's rate shows its saved and recalculated CGA;
    ''' ticked and saved, it holds the new CGA and is no longer offered by the fix.
    ''' </summary>
    <Fact>
    Public Sub RecalculoCGA_Maio2023()
        Sessao()
        Limpa()
        Dim escola = UserHelper.IDDaEscola
        Dim vs As New VencimentosService
        ' Saves a month-5 salary with deduction 2; its CGA line (type 4) reads back as 180.
        Dim pk = VencimentoComIRS(escola, 5, 2023, 2)
        Dim cga = Function() vs.LeVencimentoGravado(pk).Vencimentos_Descontos.Single(Function(d) d.Tipo_Desconto = 4).Valor_Desconto
        Assert.Equal(180.0, cga())
        ' Lowering the saved line to 170 makes it differ from the recalculation: 170 − 180 = −10,
        ' as checked below.
        SQL.X(SQL.BdItem.Pessoal, "UPDATE VencimentosDescontos SET Valor = 170 WHERE FK_Vencimento = @v AND FK_Desconto = 2", SQL.Parameter("v", pk))
        Try
            Dim s As New AuxiliosServiceNew
            Dim lista = s.Recalcula_CGA(escola, 2023, 5, New InovarMais.Core.Shared.ProgressReporter, False, New List(Of Integer), "", "Aux.CGA_052023_V2", "")
            Dim dto = lista.Single(Function(x) x._FKVencimentoParaCorrigir = pk)
            Assert.Equal(-10.0, dto._ListaMeses(0)._ValorDiferenca)
            Dim j As New JRecalculaVencCGA
            j.PopulateForm(2023, 5, lista)
            j.Show()
            For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In Grelha(j, "DGAbonos").Rows
                r.Cells(r.Cells.Count - 1).Value = (r.Tag Is dto)
            Next
            Botao(j, "btnGravar").PerformClick()
            Sim()
            Dim ate = Date.Now.AddSeconds(20)
            ' Polls, pumping messages, until the saved CGA is back to 180.
            Do While cga() <> 180.0 AndAlso Date.Now < ate
                System.Windows.Forms.Application.DoEvents() : Threading.Thread.Sleep(20)
            Loop
            Assert.Equal(180.0, cga())
            ' Run again after the save, the recalculation no longer lists the salary, since its
            ' CGA now matches.
            Assert.DoesNotContain(s.Recalcula_CGA(escola, 2023, 5, Nothing, False, New List(Of Integer), "", "Aux.CGA_052023_V2", ""), Function(x) x._FKVencimentoParaCorrigir = pk)
            j.Close()
        Finally
            Limpa()
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM TabelaIndices WHERE Indice = 96167")
        End Try
    End Sub

    ''' <summary>btApagarVencimentos → JApagarVencimentos: the month's ticked salary is deleted, but not while its payroll sheet is paid.</summary>
    <Fact>
    Public Sub ApagarVencimentos_DoMes()
        Sessao()
        Limpa()
        Dim escola = UserHelper.IDDaEscola
        ' Setup: a month-14 salary and a sheet already paid (DataPagamento set). INSERT IGNORE
        ' keeps an existing month row instead of failing on it.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = 2026 AND Mes = 14;" &
              "INSERT INTO Pessoal (PK_Pessoal, Nome, Numproc) VALUES (@p, 'Ana Auxilio', 96001);" &
              "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, TotalReceber, DataCriacao) VALUES (@e, @p, 2026, 14, 111, 190, 800, NOW());" &
              "INSERT INTO FolhasVencimentos (Fk_Escola, Ano, Mes, FonteFinanciamento, DataPagamento) VALUES (@e, 2026, 14, 111, NOW());" &
              "INSERT IGNORE INTO VencimentosMeses (Fk_Escola, Ano, Mes, Activo) VALUES (@e, 2026, 14, 0)", SQL.Parameter("e", escola), SQL.Parameter("p", Pessoa))
        Dim existe = Function() SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM Vencimentos WHERE FK_Pessoal = @p", SQL.Parameter("p", Pessoa)).Rows.Count = 1
        Try
            Dim j As New JApagarVencimentos
            j.PopulateForm()
            j.Show()
            CType(j.Controls.Find("cmbAno", True).Single(), Gizmox.WebGUI.Forms.ComboBox).SelectedValue = 2026
            CType(j.Controls.Find("cmbMes", True).Single(), Gizmox.WebGUI.Forms.ComboBox).SelectedValue = 14
            Dim apaga = Sub()
                            For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In Grelha(j, "DGVencimentos").Rows
                                ' Ticks only the test person's row, leaving any other salary of
                                ' the month unticked.
                                r.Cells("dgtApagar").Value = CStr(r.Cells("dgtNome").Value) = "Ana Auxilio"
                            Next
                            Botao(j, "btApagar").PerformClick()
                            Sim()
                        End Sub
            ' First attempt: the sheet is paid, so nothing is deleted.
            apaga()
            Assert.True(EsperaMensagem("Não foram apagados"))
            Assert.True(existe())
            ' Clearing the payment date lets the second attempt delete the salary.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FolhasVencimentos SET DataPagamento = NULL WHERE Fk_Escola = @e AND Ano = 2026 AND Mes = 14", SQL.Parameter("e", escola))
            apaga()
            Assert.True(EsperaMensagem("Vencimentos apagados"))
            Assert.False(existe())
            j.Close()
        Finally
            Limpa()
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = 2026 AND Mes = 14; DELETE FROM VencimentosMeses WHERE Fk_Escola = @e AND Ano = 2026 AND Mes = 14", SQL.Parameter("e", escola))
        End Try
    End Sub

    ''' <summary>Diversos » Tabelas » Tabelas Gerais: the year's meal allowance saved from the page reads back when the page opens again.</summary>
    <Fact>
    Public Sub TabelasGerais_GravaELeDeNovo()
        Sessao()
        Dim abre = Function()
                       ' TabsFaltas is hosted in a new form so it can be shown and closed. It
                       ' loads the session's active year, and the Gerais page is then selected.
                       Dim f As New Gizmox.WebGUI.Forms.Form, tabs As New TabsFaltas
                       f.Controls.Add(tabs) : f.Show() : tabs.PopulateForm(UserHelper.AnoCivilAtivoNaSessao)
                       Dim paginas = tabs.Controls.OfType(Of Gizmox.WebGUI.Forms.TabControl)().Single()
                       paginas.SelectedTab = paginas.TabPages.Cast(Of Gizmox.WebGUI.Forms.TabPage)().Single(Function(p) p.Name = "TabGerais")
                       Return f
                   End Function
        Dim onde = Function() {SQL.Parameter("e", UserHelper.IDDaEscola), SQL.Parameter("a", UserHelper.AnoCivilAtivoNaSessao)}
        Dim antes = SQL.Q(SQL.BdItem.Pessoal, "SELECT Subsidio_Refeicao FROM TabelaDadosGeraisVencimentos WHERE Fk_Escola = @e AND Ano = @a", onde())
        ' The new value is the stored one plus 1.25, so the read-back proves the save: stored 4.5
        ' gives 5.75, and no row gives 1.25.
        Dim valor = If(antes.Rows.Count = 0, 1.25, CDbl(antes.Rows(0)(0)) + 1.25).ToString()
        Try
            Dim ecra = abre()
            CType(ecra.Controls.Find("txtSubRefeicao", True).Single(), System.Windows.Forms.Control).Text = valor
            Botao(ecra, "CmdGravar").PerformClick()
            Assert.True(EsperaMensagem("Dados alterados"))
            ecra.Close()
            ' A fresh screen must take the value from the database, not from the closed one.
            ecra = abre()
            ' Compared as numbers, so text formatting does not matter.
            Assert.Equal(CDbl(valor), CDbl(ecra.Controls.Find("txtSubRefeicao", True).Single().Text))
            ecra.Close()
        Finally
            ' Restores the starting state: deletes the row if there was none, otherwise writes
            ' back the old value.
            If antes.Rows.Count = 0 Then
                SQL.X(SQL.BdItem.Pessoal, "DELETE FROM TabelaDadosGeraisVencimentos WHERE Fk_Escola = @e AND Ano = @a", onde())
            Else
                ' onde() builds new parameter objects on each call; its two are passed after the
                ' value parameter.
                SQL.X(SQL.BdItem.Pessoal, "UPDATE TabelaDadosGeraisVencimentos SET Subsidio_Refeicao = @v WHERE Fk_Escola = @e AND Ano = @a", SQL.Parameter("v", antes.Rows(0)(0)), onde()(0), onde()(1))
            End If
        End Try
    End Sub

    ''' <summary>Diversos » Tabelas, the school's posts (TabCargosEscola), for a profile that may create and edit but not delete: the delete button is off.</summary>
    <Fact>
    Public Sub TabelaCargos_SemDireitoDeApagarBotaoApagarDesligado()
        Sessao()
        ' Replaces the session's access list with a single entry for Diversos/Tabelas whose last
        ' three flags are True, True, False.
        UserHelper.LPerfis_Acesso_ = New List(Of InovarServices.DALDTOs.configuracaodeAcesso) From {New InovarServices.DALDTOs.configuracaodeAcesso(0, "Tabelas", 0, "Diversos", "Teste", True, True, False)}
        Try
            Dim tab As New TabCargosEscola
            tab.PopulateForm()
            ' Only the delete button's state is checked.
            Assert.False(tab.Controls.Find("btApagar", True).Single().Enabled)
        Finally
            ' Reloads the profile's own access so later tests do not run with the reduced rights.
            Variaveis.CarregamentoInfoAcessosPorPerfil()
        End Try
    End Sub

End Class
