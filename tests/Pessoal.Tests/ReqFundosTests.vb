Imports System.Web
Imports InovarMais.Core
Imports Pessoal.Vars
Imports InovarServices.Pessoal

''' <summary>The Vencimentos menu's funds request tab (MenuRequisicaoFundos).</summary>
Public Class ReqFundosTests
    Implements IDisposable

    Private Const Ano As Integer = 2094
    Private Const Mes As Integer = 5
    Private Const FF As Integer = 111

    ''' <summary>A session as the start gives it, the month active, no request of the month, and one payroll sheet of FF 111: rubric 1 with 500.00 on activity 190.</summary>
    Private Shared Function Prepara() As Integer
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        Variaveis.CarregamentoInfoAcessosPorPerfil()
        Variaveis.CarregaVariaveisGlobais()
        UserHelper.TipoUtilizadorProgramaInovar = True
        Dim e = UserHelper.IDDaEscola
        Dim p = {SQL.Parameter("e", e), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ff", FF)}
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM RequisicaoFundos_Rubricas WHERE FK_RequisicaoFundos IN (SELECT PK_RequisicaoFundos FROM RequisicaoFundos WHERE FK_Escola = @e AND Ano_Requisicao = @a); " &
              "DELETE FROM RequisicaoFundos WHERE FK_Escola = @e AND Ano_Requisicao = @a; DELETE FROM PlanoAplicacaoVerbas_Rubricas WHERE FK_PlanoAplicacaoVerbas IN (SELECT PK_PlanoAplicacaoVerbas FROM PlanoAplicacaoVerbas WHERE FK_Escola = @e AND Ano = @a); " &
              "DELETE FROM PlanoAplicacaoVerbas WHERE FK_Escola = @e AND Ano = @a; DELETE FROM FolhasVencDescrRubricas WHERE FK_FolhaVencimentos IN (SELECT PK_FolhaVencimentos FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a); " &
              "DELETE FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a; " &
              "INSERT INTO FolhasVencimentos (Fk_Escola, Ano, Mes, FonteFinanciamento, NumeroFolha, Descricao, ValorIliquido, TotalDescontos, ValorLiquido) VALUES (@e, @a, @m, @ff, 1, 'Folha', 500, 0, 500); " &
              "INSERT INTO FolhasVencDescrRubricas (FK_FolhaVencimentos, FK_Rubrica, Sigla_Rubrica, Activ190_Valor, Activ191_Valor, Activ192_Valor, Activ197_Valor, Activ198_Valor, Activ199_Valor, Activ957_Valor, Activ519_Valor) " &
              "SELECT MAX(PK_FolhaVencimentos), 1, '01.01.03', 500, 0, 0, 0, 0, 0, 0, 0 FROM FolhasVencimentos WHERE Fk_Escola = @e AND Ano = @a", p)
        Call New UtilVencimentosService().GravaMesActivoVencimento(e, Ano, Mes)
        UserHelper.VencimentosAnoActivo = Ano : UserHelper.VencimentosMesActivo = Mes
        Return e
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        HttpContext.Current = Nothing
    End Sub

    Private Shared Function Ctl(Of T As System.Windows.Forms.Control)(m As MenuRequisicaoFundos, Nome As String) As T
        Return CType(m.Controls.Find(Nome, True).Single(), T)
    End Function

    Private Shared Function Abre() As MenuRequisicaoFundos
        Dim m As New MenuRequisicaoFundos
        m.PopulateForm()
        Ctl(Of System.Windows.Forms.ComboBox)(m, "cmbAno").SelectedValue = Ano
        Ctl(Of System.Windows.Forms.ComboBox)(m, "cmbMes").SelectedValue = Mes
        Return m
    End Function

    ''' <summary>Choosing the year, month and FF makes the month's request from the payroll sheet (number 1, one line: 500.00 asked, 500.00 of sheets,
    ''' next balance 0.00) and its application plan; a second opening reads the stored request rather than making another.</summary>
    <Fact>
    Public Sub Requisicao_FeitaDasFolhasDoMes()
        Dim e = Prepara()
        Dim m = Abre()
        Assert.Equal(FF, CInt(Ctl(Of System.Windows.Forms.ComboBox)(m, "cmbFF").SelectedValue))
        Dim g = Ctl(Of System.Windows.Forms.DataGridView)(m, "DGRubricasReqFundos")
        Assert.Equal(1, g.Rows.Count)
        Assert.Equal("1", Ctl(Of System.Windows.Forms.Control)(m, "txtNumeroRequisicao").Text)
        Assert.Equal(500.0, Double.Parse(Ctl(Of System.Windows.Forms.Control)(m, "txtTotalRequisicao").Text.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture))
        Assert.Equal(0.0, Double.Parse(Ctl(Of System.Windows.Forms.Control)(m, "txtSaldoSeguinte").Text.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture))
        Assert.Equal(1, Ctl(Of System.Windows.Forms.DataGridView)(m, "DGRubricas_PlanoActividades").Rows.Count)
        Abre()
        Assert.Equal(1, CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM RequisicaoFundos WHERE FK_Escola = @e AND Ano_Requisicao = @a", SQL.Parameter("e", e), SQL.Parameter("a", Ano)).Rows(0)(0)))
    End Sub

    ''' <summary>PE074 of the report bar prints the request the tab shows: the tab hands on its year, month, FF and number.</summary>
    <Fact>
    Public Sub PE074_ImprimeARequisicaoMostrada()
        Prepara()
        Abre()
        Dim f = IO.Path.Combine(IO.Path.GetFullPath(System.Configuration.ConfigurationManager.AppSettings("PastaDownloads")), New RequisicaoFundosService().DaNomeFicheiroRFundos(UserHelper.EscolaCodigoEscolaMISI, 1))
        If IO.File.Exists(f) Then IO.File.Delete(f)
        Dim pe As New PE074
        GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(pe.Controls.Find("cmdReport", True).Single(), {EventArgs.Empty})
        Assert.True(IO.File.Exists(f))
    End Sub

    ''' <summary>The previous month's next balance is this month's previous balance: a line asked 600.00 against 500.00 of sheets leaves 100.00 for the next month.</summary>
    <Fact>
    Public Sub Requisicao_SaldoPassaAoMesSeguinte()
        Dim e = Prepara()
        Dim s As New RequisicaoFundosService
        Dim Anterior = s.GetRequisicaoFundos(e, Ano, Mes - 1, FF, 0, "teste")
        Dim pk = s.ActualizaRegistoReqFundosRubrica(0, Anterior.PK_RequisicaoFundos, 1, "01.01.03", 600, 0, 0, 0, 0, 0, 0, 0, "", "teste", "teste")
        SQL.X(SQL.BdItem.Pessoal, "UPDATE RequisicaoFundos_Rubricas SET Valor_Folhas = 500 WHERE PK_RequisicaoFundos_Rubrica = @pk", SQL.Parameter("pk", pk))
        Dim R = s.GetRequisicaoFundos(e, Ano, Mes, FF, 0, "teste")
        Assert.Equal(2, R.Numero_Requisicao)
        Assert.Equal(100.0, R.ReqFundos_Rubricas.Single().Saldo_Anterior)
        Assert.Equal(100.0, R.ReqFundos_Rubricas.Single().Saldo_Seguinte)
    End Sub

    ''' <summary>The revenue note dialog opens on the tab's note; Gravar stores the number typed, and the tab opened again shows it.</summary>
    <Fact>
    Public Sub NotaReceita_GravadaPeloDialogo()
        Prepara()
        Dim m = Abre()
        Dim d As New JCriarEditarGuiaReceita
        d.PopulateForm(CType(GetType(MenuRequisicaoFundos).GetField("_guiaReceita", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(m), InovarServices.DALDTOs.DTOGuiaReceita), Ano, Mes)
        d.Controls.OfType(Of System.Windows.Forms.TextBox)().Single().Text = "NR7"
        GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(d.Controls.OfType(Of System.Windows.Forms.Button)().Single(), {EventArgs.Empty})
        Assert.Equal("NR7", Ctl(Of System.Windows.Forms.Control)(Abre(), "txtNumeroGuia").Text)
    End Sub

End Class
