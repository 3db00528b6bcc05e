Imports System.Configuration
Imports System.Web
Imports ServidoresLocais

''' <summary>The exports and the outside services they reach, each through the local stand-in the settings name.</summary>
Public Class ExportacoesTests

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
End Class
