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

    Private Shared Function Campo(Of T)(ecra As Object, nome As String) As T
        Return DirectCast(ecra.GetType().GetProperty(nome, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(ecra), T)
    End Function

    Private Shared Sub Clica(ecra As Object, nome As String)
        GetType(System.Windows.Forms.Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Campo(Of Object)(ecra, nome), {EventArgs.Empty})
    End Sub

    ''' <summary>A saved slip of a union deduction, ticked for printing: the oficio, the slip with the amount and the listing with the staff member's deduction, in one PDF.</summary>
    <Fact>
    Public Sub PE36_GuiaSindical_OficioGuiaEListagem()
        HttpContext.Current = Programa.CriaContexto()
        Assert.True(New frmLogin().Entrar("admin@escola.example", "admin"))
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim ano = 2033, mes = 1 + CInt(Rnd() * 11)
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM GuiasDescontoVencimento WHERE Ano = @a AND Mes = @m", SQL.Parameter("a", ano), SQL.Parameter("m", mes))
        Dim pk = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Nome, Docente, Numproc) VALUES (@n, 'S', 904); SELECT LAST_INSERT_ID()", SQL.Parameter("n", "Rita " & marca)).Rows(0)(0))
        Dim desc = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Descontos (Desconto, Descricao, Tipo, Morada, Codigo_Postal) VALUES ('SIND', @d, 2, 'Rua A', '1000-001 Lisboa'); SELECT LAST_INSERT_ID()",
                               SQL.Parameter("d", "Sindicato" & marca)).Rows(0)(0))
        Dim venc = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO Vencimentos (FK_Escola, FK_Pessoal, Ano, Mes, FonteFinanciamento, Actividade, TotalAbonos, TotalDescontos, TotalReceber, DataCriacao) " &
                              "VALUES (1, @pk, @a, @m, 111, 190, 1000, 12.34, 987.66, NOW()); SELECT LAST_INSERT_ID()", SQL.Parameter("pk", pk), SQL.Parameter("a", ano), SQL.Parameter("m", mes)).Rows(0)(0))
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO VencimentosDescontos (FK_Vencimento, FK_Desconto, Valor) VALUES (@v, @d, 12.34)", SQL.Parameter("v", venc), SQL.Parameter("d", desc))
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO GuiasDescontoVencimento (Fk_Escola, Ano, Mes, FonteFinanciamento, FK_Desconto, NumeroGuia, Descricao, DataGuia, Valor, Utilizador) " &
              "VALUES (1, @a, @m, 111, @d, 77, 'Quotas', NOW(), 12.34, 'AUTOMATICA')", SQL.Parameter("a", ano), SQL.Parameter("m", mes), SQL.Parameter("d", desc))
        ReportingHelper.Reporting_MenuGuias_AnoSeleccionado = ano
        ReportingHelper.Reporting_MenuGuias_MesSeleccionado = mes
        Dim pdf = Path.Combine(Path.GetFullPath(Path.Combine(Environment.CurrentDirectory, ConfigurationManager.AppSettings("PastaDownloads"))), "GuiasDescontos.pdf")
        If File.Exists(pdf) Then File.Delete(pdf)

        Clica(New PE36, "cmdReport")
        Dim escolha = System.Windows.Forms.Application.OpenForms.OfType(Of EscolherGuiasDescontos)().Last()
        Dim grelha = Campo(Of Gizmox.WebGUI.Forms.DataGridView)(escolha, "DGDescricaoGuias")
        Assert.Equal(1, grelha.Rows.Count)
        grelha.Rows(0).Cells(0 + Campo(Of Object)(escolha, "dgtImp").Index).Value = True
        Clica(escolha, "btImprimir")

        Using Doc = PdfDocument.Open(pdf)
            Dim texto = String.Join(" ", Doc.GetPages().Select(Function(p) p.Text)).Replace(" ", "")
            Assert.Contains("Sindicato" & marca, texto)
            Assert.Contains("Rita" & marca, texto)
            Assert.Contains("12.34", texto.Replace(",", "."))
        End Using
    End Sub

End Class
