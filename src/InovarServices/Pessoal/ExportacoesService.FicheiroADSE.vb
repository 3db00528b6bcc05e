Imports System.Xml
Imports System.Xml.Linq
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class ExportacoesService

        ''' <summary>A Windows path of the screens as this machine's (their "\" is a separator here too).</summary>
        Private Shared Function Local(Caminho As String) As String
            ' Only backslashes are replaced. On Windows the path is unchanged; where the separator
            ' is "/", "a\b\c" becomes "a/b/c".
            Return Caminho.Replace("\"c, IO.Path.DirectorySeparatorChar)
        End Function

        Private Shared Function Valor(v As Double) As String
            ' The value is rounded to 2 places with Arredonda and formatted with the invariant
            ' culture, so the decimal mark is always a point: 1234.5 gives "1234.50" whatever the
            ' machine's culture.
            Return GLOBAL_.UtilService.Arredonda(v, 2).ToString("0.00", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Writes the month's ADSE file (FicheiroDescontos: the header and one Linha per beneficiary; with a funding
        ''' source, only its lines with their values of that source) in the folder and returns its path.
        ''' </summary>
        Public Function CriaFicheiroExportacaoADSE(Ano As Integer, Mes As Integer, Pasta As String, NomeFicheiro As String, F As DTOFicheiroADSE, NumeroFicheiro As String,
                                                   NumeroBeneficiarios As Integer, TotalDescontos As Double, TotalContribuicoes As Double, FF As Integer) As String
            ' AnoMes joins the year with the two-digit month returned by
            ' GetMesNormalDoMesAdicional for Mes.
            Dim cab As New XElement("Cabecalho", New XElement("CodigoServico", F.Codigo_Servico), New XElement("NIPC", F.NIPC_Escola), New XElement("Nome", F.Nome_Escola),
                New XElement("AnoMes", Ano & Format(UtilVencimentosService.GetMesNormalDoMesAdicional(Mes), "00")), New XElement("NumeroFicheiro", NumeroFicheiro))
            ' The DUC reference and OE retention are optional. Each is written only when
            ' non-empty, in this order, between NumeroFicheiro and NumeroBeneficiarios.
            If F.Referencia_DUC <> "" Then cab.Add(New XElement("ReferenciaDUC", F.Referencia_DUC))
            If F.Retencao_OE <> "" Then cab.Add(New XElement("RetencaoOE", F.Retencao_OE))
            ' The count and the totals are written as the caller passes them; the loop below does
            ' not recompute them from the lines it writes.
            cab.Add(New XElement("NumeroBeneficiarios", NumeroBeneficiarios), New XElement("TotalDescontos", Valor(TotalDescontos)), New XElement("TotalContribuicoes", Valor(TotalContribuicoes)))
            Dim raiz As New XElement("FicheiroDescontos", cab)
            ' The codes of funding sources 111, 123 and 242, in the same order as the three-value
            ' arrays picked from in the loop.
            Dim ffs = {GLOBAL_.FFService.GetFF_111(Ano, ""), GLOBAL_.FFService.GetFF_123(Ano, Mes, ""), UtilVencimentosService.GetFF242(Ano)}
            For Each L In F.FicheiroADSE_Valores
                Dim r = L.Remuneracao_Final, d = L.Desconto_Final, c = L.Contribuicao_Final
                If FF <> 0 Then
                    ' Fonte_Financiamento holds codes separated by "/", e.g. "111/123". A line
                    ' whose list lacks the chosen code is left out of the file.
                    If Not L.Fonte_Financiamento.Split("/"c).Contains(CStr(FF)) Then Continue For
                    ' Position 0, 1 or 2 of the chosen code selects the matching 111, 123 or 242
                    ' value from each array below.
                    Dim i = Array.IndexOf(ffs, CStr(FF))
                    r = {L.Remun111_Valor, L.Remun123_Valor, L.Remun242_Valor}(i) : d = {L.Desconto111_Valor, L.Desconto123_Valor, L.Desconto242_Valor}(i) : c = {L.Contrib111_Valor, L.Contrib123_Valor, L.Contrib242_Valor}(i)
                End If
                ' TipoMovimento passes through Val, so the numeric text "01" is written as 1.
                raiz.Add(New XElement("Linha", New XElement("NUB", L.NUB_Beneficiario), New XElement("NIF", L.NIF_Beneficiario), New XElement("Nome", L.Nome_Beneficiario),
                    New XElement("AnoMesReporte", L.AnoMes_Reporte), New XElement("TipoMovimento", Val(L.Tipo_Movimento)), New XElement("Remuneracao", Valor(r)), New XElement("Desconto", Valor(d)), New XElement("Contribuicao", Valor(c))))
            Next
            Dim caminho = IO.Path.Combine(Local(Pasta), NomeFicheiro)
            ' CreateDirectory does nothing when the folder already exists, so the file can be
            ' saved in a new folder.
            IO.Directory.CreateDirectory(Local(Pasta))
            Call New XDocument(New XDeclaration("1.0", "UTF-8", Nothing), raiz).Save(caminho)
            Return caminho
        End Function

        ''' <summary>The file checked against the schemas (.xsd) of the folder: one line per error, empty when valid.</summary>
        Public Function ValidaFicheiroADSE_XML(Caminho As String, PastaXSD As String) As System.Text.StringBuilder
            Dim erros As New System.Text.StringBuilder
            Dim cfg As New XmlReaderSettings With {.ValidationType = ValidationType.Schema}
            ' Every .xsd file in the folder is loaded; passing Nothing as the namespace takes each
            ' schema's own target namespace.
            For Each xsd In IO.Directory.GetFiles(Local(PastaXSD), "*.xsd")
                cfg.Schemas.Add(Nothing, xsd)
            Next
            ' Each problem becomes one line, "Linha n: message". When the event has no exception,
            ' the number is left blank.
            AddHandler cfg.ValidationEventHandler, Sub(s, e) erros.AppendLine($"Linha {e.Exception?.LineNumber}: {e.Message}")
            Using r = XmlReader.Create(Local(Caminho), cfg)
                ' Reading to the end is what runs the validation. Because the handler is set,
                ' errors are collected instead of thrown.
                While r.Read() : End While
            End Using
            Return erros
        End Function

    End Class

End Namespace
