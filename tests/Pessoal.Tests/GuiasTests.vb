Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Web
Imports InovarMais.Core
Imports Pessoal
Imports UglyToad.PdfPig

''' <summary>The deduction slips button PE36 of the payroll bar, from its button through the chooser to the file in the downloads folder.</summary>
<Collection("Sessao")>
Public Class GuiasTests
    Implements IDisposable

    ''' <summary>
    ''' Captures the culture in force when the instance is built; xUnit builds one instance per test
    ''' and calls Dispose after it, so a culture switched to pt-PT by AbreGuias never leaks into the
    ''' next test of the Sessao collection.
    ''' </summary>
    Private ReadOnly Cultura As System.Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    ''' <summary>The test runner's culture back.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = Cultura
    End Sub

    ''' <summary>
    ''' Reads a member through reflection, public or not, because Visual Basic exposes designer
    ''' controls as properties; a misspelt name makes GetProperty return Nothing and the call fails
    ''' with a NullReferenceException rather than a clear message.
    ''' </summary>
    Private Shared Function Campo(Of T)(ecra As Object, nome As String) As T
        Return DirectCast(ecra.GetType().GetProperty(nome, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(ecra), T)
    End Function

    Private Shared Sub Clica(ecra As Object, nome As String)
        ' Invokes the protected Control.OnClick on the named control, which raises its Click
        ' handlers exactly as a user click would, without the form ever being shown.
        GetType(System.Windows.Forms.Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Campo(Of Object)(ecra, nome), {EventArgs.Empty})
    End Sub

    ''' <summary>A saved slip of a union deduction, ticked for printing: the oficio, the slip with the amount and the listing with the staff member's deduction, in one PDF.</summary>
    <Fact>
    Public Sub PE36_GuiaSindical_OficioGuiaEListagem()
        ' A fresh context is installed before signing in, so each test starts from its own context
        ' rather than one left by an earlier test.
        HttpContext.Current = Programa.CriaContexto()
        Assert.True(New frmLogin().Entrar("admin@escola.example", "admin"))
        ' Six hex characters of a new GUID make the union's and the staff member's names unique to
        ' this run, so the PDF assertions cannot match text left by earlier runs.
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        ' Rnd is below 1, so Rnd*11 lies in [0, 11) and CInt rounds it to 0..11, giving months
        ' 1..12; for example Rnd 0.5 gives 5.5, which rounds to even 6, so the month is 7.
        Dim ano = 2033, mes = 1 + CInt(Rnd() * 11)
        ' Clears the month's slips so that the chooser lists only the one inserted below, which
        ' the row count of 1 further down relies on.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM GuiasDescontoVencimento WHERE Ano = @a AND Mes = @m", SQL.Parameter("a", ano), SQL.Parameter("m", mes))
        Dim pk = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Docente, Numproc) VALUES (@n, 'S', 904); SELECT LAST_INSERT_ID()", SQL.Parameter("n", "Rita " & marca)).Rows(0)(0))
        Dim desc = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Descontos (Desconto, Descricao, Tipo, Morada, Codigo_Postal) VALUES ('SIND', @d, 2, 'Rua A', '1000-001 Lisboa'); SELECT LAST_INSERT_ID()",
                               SQL.Parameter("d", "Sindicato" & marca)).Rows(0)(0))
        ' The totals are consistent with the single deduction: 1000 in allowances minus 12.34 in
        ' deductions leaves 987.66, and 12.34 is also the slip's amount.
        Dim venc = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) " &
                              "VALUES (1, @pk, @a, @m, 111, 190, 1000, 12.34, 987.66, NOW()); SELECT LAST_INSERT_ID()", SQL.Parameter("pk", pk), SQL.Parameter("a", ano), SQL.Parameter("m", mes)).Rows(0)(0))
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosDescontos (FK_Vencimento, FK_Desconto, Valor) VALUES (@v, @d, 12.34)", SQL.Parameter("v", venc), SQL.Parameter("d", desc))
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO GuiasDescontoVencimento (Fk_Escola, Ano, Mes, FonteFinanciamento, FK_Desconto, NumeroGuia, Descricao, DataGuia, Valor, Utilizador) " &
              "VALUES (1, @a, @m, 111, @d, 77, 'Quotas', NOW(), 12.34, 'AUTOMATICA')", SQL.Parameter("a", ano), SQL.Parameter("m", mes), SQL.Parameter("d", desc))
        ' The chooser is expected to list the slips of the year and month set here, which is how
        ' it finds the slip inserted above.
        ReportingHelper.Reporting_MenuGuias_AnoSeleccionado = ano
        ReportingHelper.Reporting_MenuGuias_MesSeleccionado = mes
        ' The downloads folder comes from configuration relative to the working directory;
        ' deleting an old PDF first means PdfDocument.Open can only succeed on a file written by
        ' this click.
        Dim pdf = Path.Combine(Path.GetFullPath(Path.Combine(Environment.CurrentDirectory, ConfigurationManager.AppSettings("PastaDownloads"))), "GuiasDescontos.pdf")
        If File.Exists(pdf) Then File.Delete(pdf)

        Clica(New PE36, "cmdReport")
        ' Last picks the most recently opened chooser in case forms from earlier tests are still
        ' open.
        Dim escolha = System.Windows.Forms.Application.OpenForms.OfType(Of EscolherGuiasDescontos)().Last()
        Dim grelha = Campo(Of Gizmox.WebGUI.Forms.DataGridView)(escolha, "DGDescricaoGuias")
        Assert.Equal(1, grelha.Rows.Count)
        ' Campo(Of Object) returns Object, so Index is late-bound; adding 0 turns it into a number
        ' for the Cells indexer.
        grelha.Rows(0).Cells(0 + Campo(Of Object)(escolha, "dgtImp").Index).Value = True
        Clica(escolha, "btImprimir")

        Using Doc = PdfDocument.Open(pdf)
            ' PDF text extraction can split or space words differently, so all pages are joined
            ' and every space removed; the staff name was stored with a space before the mark,
            ' hence the assertion below joins them without one.
            Dim texto = String.Join(" ", Doc.GetPages().Select(Function(p) p.Text)).Replace(" ", "")
            Assert.Contains("Sindicato" & marca, texto)
            Assert.Contains("Rita" & marca, texto)
            ' Commas are turned into dots so the amount matches whichever decimal separator the
            ' report printed.
            Assert.Contains("12.34", texto.Replace(",", "."))
        End Using
    End Sub

    ''' <summary>A union slip ticked for e-mail with "Word": the e-mail's attachment is the Word slip, named Guia.doc.</summary>
    <Fact>
    Public Sub PE36_GuiaWordPorEmail_AnexoDoc()
        HttpContext.Current = Programa.CriaContexto()
        Assert.True(New frmLogin().Entrar("admin@escola.example", "admin"))
        ' The receiver is created with 0 and the mail settings below take the port it reports, so
        ' the program's e-mail goes to this local receiver instead of a real server.
        Dim srv As New SmtpStandIn.ServidorSmtp(0)
        UserHelper.EmailSMTP = "127.0.0.1" : UserHelper.EmailPortaSMTP = CStr(srv.Porta) : UserHelper.EmailSSL = False : UserHelper.EscolaEmailVencimentos = "vencimentos@escola.example"
        Dim ano = 2034, mes = 1 + CInt(Rnd() * 11)
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM GuiasDescontoVencimento WHERE Ano = @a AND Mes = @m", SQL.Parameter("a", ano), SQL.Parameter("m", mes))
        ' The deduction's Email column is filled because the e-mail option sends the slip to that
        ' address.
        Dim desc = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Descontos (Desconto, Descricao, Tipo, Email) VALUES ('SIND', 'Sindicato', 2, 'sindicato@escola.example'); SELECT LAST_INSERT_ID()").Rows(0)(0))
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO GuiasDescontoVencimento (Fk_Escola, Ano, Mes, FonteFinanciamento, FK_Desconto, NumeroGuia, Descricao, DataGuia, Valor, Utilizador) " &
              "VALUES (1, @a, @m, 111, @d, 78, 'Quotas', NOW(), 12.34, 'AUTOMATICA')", SQL.Parameter("a", ano), SQL.Parameter("m", mes), SQL.Parameter("d", desc))
        ReportingHelper.Reporting_MenuGuias_AnoSeleccionado = ano
        ReportingHelper.Reporting_MenuGuias_MesSeleccionado = mes
        ' The receiver is stopped and any message boxes are closed even if an assertion fails, so
        ' later tests do not meet a busy port or stray open forms.
        Try
            Clica(New PE36, "cmdReport")
            Dim escolha = System.Windows.Forms.Application.OpenForms.OfType(Of EscolherGuiasDescontos)().Last()
            Campo(Of Gizmox.WebGUI.Forms.DataGridView)(escolha, "DGDescricaoGuias").Rows(0).Cells(0 + Campo(Of Object)(escolha, "dgtEmail").Index).Value = True
            Campo(Of Gizmox.WebGUI.Forms.CheckBox)(escolha, "chkWord").Checked = True
            Clica(escolha, "btImprimir")
            ' Single requires exactly one captured message; the attachment's file name is searched
            ' for in its raw text.
            Assert.Contains("Guia.doc", srv.Mensagens.Single())
        Finally
            srv.Stop()
            ' ToList takes a copy first, because closing a form removes it from OpenForms while it
            ' is being enumerated.
            For Each m In System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().ToList() : m.Close() : Next
        End Try
    End Sub

    ''' <summary>Vencimentos » Guias as the signed-in administrator sees it on June 2033, with the culture the program's Sub Main sets (pt-PT dates).</summary>
    Private Shared Function AbreGuias() As MenuGuias
        HttpContext.Current = Programa.CriaContexto()
        Assert.True(New frmLogin().Entrar("admin@escola.example", "admin"))
        ' pt-PT makes dd-MM-yyyy dates and decimal commas such as "12,5" parse in the forms;
        ' Dispose restores the runner's culture afterwards.
        Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.GetCultureInfo("pt-PT")
        ' The active month is written both to the database and to UserHelper, so the forms see the
        ' same year and month whichever source they read.
        Call New InovarServices.Pessoal.UtilVencimentosService().GravaMesActivoVencimento(UserHelper.IDDaEscola, 2033, 6)
        UserHelper.VencimentosAnoActivo = 2033 : UserHelper.VencimentosMesActivo = 6
        Dim m As New MenuGuias
        m.PopulateForm()
        Return m
    End Function

    ''' <summary>Nova Guia opens JGuias with the deduction and the date to choose; its Gravar saves the month's slip, which opens again with its amount by funding source.</summary>
    <Fact>
    Public Sub NovaGuia_Gravada()
        Dim m = AbreGuias()
        Clica(m, "btNovaGuia")
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of JGuias)().Last()
        Dim desconto = Campo(Of System.Windows.Forms.ComboBox)(j, "cmbDescontos"), data = Campo(Of System.Windows.Forms.Control)(j, "msktxtDataGuia")
        Assert.True(desconto.Enabled AndAlso data.Enabled)
        ' Deduction key 2 is chosen because the query that checks the save filters on FK_Desconto
        ' = 2.
        desconto.SelectedValue = 2
        data.Text = New Date(j.AnoGuia, j.MesGuia, 15).ToString("dd-MM-yyyy")
        ' In pt-PT, "12,5" is 12.5, the amount the saved row is then expected to hold.
        For Each c In {"txt111D", "txtValorFF111", "txtValor"} : Campo(Of System.Windows.Forms.Control)(j, c).Text = "12,5" : Next
        ' The proposed number is read before saving, since it is the key used to find the saved
        ' row and its grid line.
        Dim numero = CInt(Campo(Of System.Windows.Forms.Control)(j, "txtNumeroGuia").Text)
        Clica(j, "BtGravar")
        Assert.Equal(12.5, CDbl(SQL.Q(SQL.BdItem.Pessoal, "SELECT Valor FROM GuiasDescontoVencimento WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m AND FonteFinanciamento = @ff AND NumeroGuia = @n AND FK_Desconto = 2",
            SQL.Parameter("e", UserHelper.IDDaEscola), SQL.Parameter("a", j.AnoGuia), SQL.Parameter("m", j.MesGuia), SQL.Parameter("ff", j.FonteFinanc), SQL.Parameter("n", numero)).Rows(0)(0)))
        Dim grelha = Campo(Of System.Windows.Forms.DataGridView)(m, "DGGuias")
        Dim linha = grelha.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(l) CType(l.Tag, InovarServices.DALDTOs.DTOGuiaDescontoVencimento).Numero_Guia = numero)
        grelha.CurrentCell = linha.Cells(0)
        ' Calls the protected OnCellDoubleClick on the chosen line, which opens the slip again in
        ' a new JGuias.
        GetType(System.Windows.Forms.DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grelha, {New System.Windows.Forms.DataGridViewCellEventArgs(0, linha.Index)})
        Assert.Equal("12,5", Campo(Of System.Windows.Forms.Control)(System.Windows.Forms.Application.OpenForms.OfType(Of JGuias)().Last(), "txt111D").Text)
    End Sub

    ''' <summary>
    ''' Guias Automáticas on a year without slips proposes 0 as the last number and numbers the month's slips of every funding source on (FF 111's three
    ''' deductions 1, 2, 3, FF 242's 4); the year's numbers then run on across the sources: a second run proposes 4, and Nova Guia on FF 123 proposes 5 and refuses 4.
    ''' </summary>
    <Fact>
    Public Sub GuiasAutomaticas_NumerosSeguidos()
        Dim m = AbreGuias()
        ' Clearing the whole year makes the proposed last number 0. The month then gets one salary
        ' on FF 111 with deductions 1, 2 and 5 of 10 each (1000 − 30 = 970) and one on FF 242 with
        ' deduction 21; each LAST_INSERT_ID refers to the Vencimentos row inserted just before it.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM GuiasDescontoVencimento WHERE Fk_Escola = @e AND Ano = 2033;" &
              "DELETE FROM VencimentosDescontos WHERE FK_Vencimento IN (SELECT PK_Vencimento FROM Vencimentos WHERE FK_Escola = @e AND Ano = 2033 AND Mes = 6); DELETE FROM Vencimentos WHERE FK_Escola = @e AND Ano = 2033 AND Mes = 6;" &
              "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) VALUES (@e, 9433, 2033, 6, 111, 190, 1000, 30, 970, NOW());" &
              "INSERT INTO VencimentosDescontos (FK_Vencimento, FK_Desconto, Valor) SELECT LAST_INSERT_ID(), PK_Desconto, 10 FROM Descontos WHERE PK_Desconto IN (1, 2, 5);" &
              "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) VALUES (@e, 9433, 2033, 6, 242, 190, 500, 10, 490, NOW());" &
              "INSERT INTO VencimentosDescontos (FK_Vencimento, FK_Desconto, Valor) VALUES (LAST_INSERT_ID(), 21, 10)", SQL.Parameter("e", UserHelper.IDDaEscola))
        Dim numero = Function(ecra As Object) Campo(Of System.Windows.Forms.Control)(ecra, "txtNumeroGuia")
        Clica(m, "btGuiasAutomaticas")
        Assert.Equal("0", numero(System.Windows.Forms.Application.OpenForms.OfType(Of JGuiasAutomaticas)().Last()).Text)
        Clica(System.Windows.Forms.Application.OpenForms.OfType(Of JGuiasAutomaticas)().Last(), "BtGravar")
        ' Sorting by funding source, then deduction, gives FF 111's deductions 1, 2 and 5 and then
        ' FF 242's deduction 21, so the numbering in sequence reads 1, 2, 3, 4.
        Dim numeros = SQL.Q(SQL.BdItem.Pessoal, "SELECT NumeroGuia FROM GuiasDescontoVencimento WHERE Fk_Escola = @e AND Ano = 2033 ORDER BY FonteFinanciamento, FK_Desconto", SQL.Parameter("e", UserHelper.IDDaEscola))
        Assert.Equal({1, 2, 3, 4}, numeros.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray())
        Clica(m, "btGuiasAutomaticas")
        Assert.Equal("4", numero(System.Windows.Forms.Application.OpenForms.OfType(Of JGuiasAutomaticas)().Last()).Text)
        ' FF 123 has no slips this year, yet Nova Guia must propose 5, which shows the numbers
        ' continue across funding sources.
        Campo(Of System.Windows.Forms.ComboBox)(m, "cmbFF").SelectedValue = 123
        Clica(m, "btNovaGuia")
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of JGuias)().Last()
        Assert.Equal("5", numero(j).Text)
        Campo(Of System.Windows.Forms.ComboBox)(j, "cmbDescontos").SelectedValue = 2
        Campo(Of System.Windows.Forms.Control)(j, "msktxtDataGuia").Text = "15-06-2033"
        For Each c In {"txt123D", "txtValorFF123", "txtValor"} : Campo(Of System.Windows.Forms.Control)(j, c).Text = "12,5" : Next
        ' Number 4 is already taken by FF 242's slip, so the save has to be refused, and FF 123
        ' must still have no rows.
        numero(j).Text = "4"
        Clica(j, "BtGravar")
        Assert.Equal(0, CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM GuiasDescontoVencimento WHERE Fk_Escola = @e AND Ano = 2033 AND FonteFinanciamento = 123", SQL.Parameter("e", UserHelper.IDDaEscola)).Rows(0)(0)))
    End Sub

    ''' <summary>Procurar Guia finds a slip by its number (Enter) and shows its year; Corrigir and Gravar keep that year.</summary>
    <Fact>
    Public Sub ProcurarGuia_CorrigeComOAno()
        Dim m = AbreGuias()
        ' Any earlier slip 9427 is deleted so the search finds exactly one line; its year, 2031,
        ' differs from the active year, so the assertions show the year comes from the slip
        ' itself.
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM GuiasDescontoVencimento WHERE NumeroGuia = 9427; INSERT INTO GuiasDescontoVencimento (Fk_Escola, Ano, Mes, FonteFinanciamento, FK_Desconto, NumeroGuia, Descricao, DataGuia, Valor, Utilizador) " &
              "VALUES (1, 2031, 3, 111, 4, 9427, 'CGA', '2031-03-10', 5, 'admin')")
        Clica(m, "btProcurarGuias")
        Dim j = System.Windows.Forms.Application.OpenForms.OfType(Of JProcurarGuias)().Last()
        Dim procurar = Campo(Of System.Windows.Forms.Control)(j, "txtProcurar")
        procurar.Text = "9427"
        ' Raises the protected OnKeyDown with Enter on the search box, which starts the search
        ' just as pressing the key would.
        GetType(System.Windows.Forms.Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(procurar, {New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Enter)})
        Dim linha = Campo(Of System.Windows.Forms.DataGridView)(j, "DGDescricaoGuias").Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single()
        Assert.Equal("2031", CStr(linha.Cells(Campo(Of System.Windows.Forms.DataGridViewColumn)(j, "dgtAno").Index).Value))
        linha.Cells(Campo(Of System.Windows.Forms.DataGridViewColumn)(j, "dgtCorrigir").Index).Value = True
        Clica(j, "BtGravar")
        ' After Corrigir and Gravar, the row must still carry 2031 and not the active year set by
        ' AbreGuias.
        Assert.Equal(2031, CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT Ano FROM GuiasDescontoVencimento WHERE NumeroGuia = 9427").Rows(0)(0)))
    End Sub

End Class
