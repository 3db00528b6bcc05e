Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Web
Imports ICSharpCode.SharpZipLib.Zip
Imports InovarMais.Core
Imports ServidoresLocais

''' <summary>The exports and the outside services they reach, each through the local stand-in the settings name.</summary>
Public Class ExportacoesTests

    ''' <summary>A session as the start gives one, with the school's print name and the civil year the screens read.</summary>
    Private Shared Sub Sessao(escola As String)
        HttpContext.Current = Programa.CriaContexto()
        HttpContext.Current.Session("MyUserName") = "admin@escola.example"
        UserHelper.EscolaNomeEscolaImpressao = escola
        UserHelper.AnoCivilAtivoNaSessao = 2026
    End Sub

    Private Shared Function Membro(Of T)(o As Object, nome As String) As T
        Return CType(o.GetType().GetProperty(nome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(o), T)
    End Function

    Private Shared Sub Chama(o As Object, metodo As String)
        o.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, {Nothing, EventArgs.Empty})
    End Sub

    Private Shared Function Download(nome As String) As String
        Return Path.Combine(Environment.CurrentDirectory, ConfigurationManager.AppSettings("PastaDownloads"), nome)
    End Function

    ''' <summary>The screen's background work ends on the screen's thread: messages are pumped until the download is there.</summary>
    Private Shared Sub EsperaDownload(f As String)
        Dim limite = Date.Now.AddSeconds(30)
        While Not File.Exists(f) AndAlso Date.Now < limite
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
    End Sub

    ''' <summary>MenuSIOE's connection test: the public service's ListAmbitos goes to the stand-in at the setting's address, and its answer comes back as the list of messages.</summary>
    <Fact>
    Public Sub SIOE_ListAmbitosChegaAoServicoDaDefinicao()
        HttpContext.Current = Programa.CriaContexto()
        Dim s As New ServidorSIOE(ConfigurationManager.AppSettings("SIOEPublicServiceUrl"))
        s.Start()
        Try
            Dim msgs = SIOEPublicService.GetDetalheFichaTrabalhador("123456789", "chave", "041", "2025-01-01")
            Assert.Empty(msgs)
            Dim p = Assert.Single(s.Recebidos)
            Assert.Equal("""https://sioe.dgaep.gov.pt/SIOEPublicService/ListAmbitos""", p.Cabecalhos("SOAPAction"))
            Assert.Contains("<dataPesquisa>" & Date.Now.ToString("yyyy-MM-dd"), p.Texto)
        Finally
            s.Stop()
        End Try
    End Sub

    ''' <summary>MenuFuncionariosMunicipios' export: the ticked staff member goes into Pessoal.xls of the school's zip, the unticked one does not, and each keeps the tick.</summary>
    <Fact>
    Public Sub Municipio_ZipComOsFuncionariosMarcados()
        Sessao("Escola Municipio")
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE Nome LIKE 'TesteMun %'")
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO Pessoal (Numproc, Nome, Docente, NumeroFuncionarioMunicipio, ExportarParaMunicipio) VALUES (9101, 'TesteMun Ana', 'S', '77', 0), (9102, 'TesteMun Rui', 'N', '78', 1)")
        Dim zip = Download("Escola_Municipio.zip")
        File.Delete(zip)
        Using ecra As New MenuFuncionariosMunicipios
            ecra.PopulateForm()
            Dim grelha = Membro(Of Gizmox.WebGUI.Forms.DataGridView)(ecra, "DGFuncionarios")
            Dim coluna = Membro(Of Gizmox.WebGUI.Forms.DataGridViewColumn)(ecra, "dgtExpImp").Index
            For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In grelha.Rows
                r.Cells(coluna).Value = (CType(r.Tag, InovarServices.DALDTOs.DTOListaPessoal).Nome = "TesteMun Ana")
            Next
            Chama(ecra, "btOk_Click")
            EsperaDownload(zip)
        End Using
        Using z As New ZipFile(zip)
            Assert.Equal({"Pessoal.xls", "Pessoal_Descendentes.xls", "Pessoal_Descontos.xls"}, z.Cast(Of ZipEntry).Select(Function(e) e.Name).OrderBy(Function(n) n).ToArray)
            Dim folha = New NPOI.HSSF.UserModel.HSSFWorkbook(z.GetInputStream(z.GetEntry("Pessoal.xls"))).GetSheetAt(0)
            Assert.Equal(1, folha.LastRowNum)
            Dim linha = folha.GetRow(1).Cells.Select(Function(c) c.ToString).ToList
            Assert.Contains("TesteMun Ana", linha)
            Assert.Contains("77", linha)
        End Using
        Dim marcas = SQL.Q(SQL.BdItem.Pessoal, "SELECT ExportarParaMunicipio FROM Pessoal WHERE Nome LIKE 'TesteMun %' ORDER BY Nome")
        Assert.True(CBool(marcas.Rows(0)(0)))
        Assert.False(CBool(marcas.Rows(1)(0)))
    End Sub
End Class
