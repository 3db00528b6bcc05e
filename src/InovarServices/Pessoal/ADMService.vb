Imports System.Xml.Linq
Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>The month's ADM file (MenuADM, JADM, JFicheiroADM): its header and the lines entered and edited in JADM (tables FicheiroADM, FicheiroADMLinhas).</summary>
    Public Class ADMService

        ''' <summary>
        ''' Drives both DaFicheiroADM (reading) and GravaLinhaFicheiroADM (writing). The same array
        ''' order gives the SET list, the INSERT column list and the parameter names, so a column
        ''' added here must exist in FicheiroADMLinhas and map through Propriedade to a property of
        ''' DTOLinhaFicheiroADM. The key and FK_Pessoal are handled apart from this list.
        ''' </summary>
        Private Shared ReadOnly Colunas As String() = {"Numero_Processo", "Nome_Beneficiario", "NIF_Beneficiario", "NISS_Beneficiario", "NCGA_Beneficiario", "NUB_Beneficiario", "AnoMes_Reporte",
            "Tipo_Movimento", "Tipo_Transferencia", "NIPC_Transferencia", "Data_Transferencia", "Fonte_Financiamento", "Remun111_Valor", "Remun123_Valor", "Remun242_Valor", "Remuneracao_Final",
            "Desconto111_Valor", "Desconto123_Valor", "Desconto242_Valor", "Desconto_Final", "Taxa_Beneficiario", "AlteracaoManual", "RegistoManual"}

        ''' <summary>The DTO property of a column: Nome_Beneficiario → _NomeBeneficiario, Remun111_Valor → _Remun111Valor.</summary>
        Private Shared Function Propriedade(Coluna As String) As String
            ' Every underscore is removed and one is put in front, e.g. AnoMes_Reporte →
            ' _AnoMesReporte. CallByName fails at run time for any column whose property does not
            ' follow this rule.
            Return "_" & Coluna.Replace("_", "")
        End Function

        ''' <summary>The saved file of the month with its lines; when none is saved, an empty one (key 0) headed with the school's NIPC and name.</summary>
        Public Function DaFicheiroADM(IDEscola As Integer, Ano As Integer, Mes As Integer) As DTOFicheiroADM
            ' The key keeps the Integer default 0 until a saved header is found.
            Dim F As New DTOFicheiroADM With {._Ano = Ano, ._Mes = Mes}
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM FicheiroADM WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m", SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes))
            ' Nothing is written here; an unsaved month stays unsaved until
            ' GravaRegistoFicheiroADM is called.
            If dt.Rows.Count = 0 Then
                Dim esc = SQL.Q(SQL.BdItem.Pessoal, "SELECT Nc, NomeEscola FROM Escola WHERE PK_Escola = @e", SQL.Parameter("e", IDEscola))
                ' When the school row is missing, NIPC and name are left unset and the file is
                ' still returned.
                If esc.Rows.Count > 0 Then F._NIPCEscola = VencimentosService.Texto(esc.Rows(0)(0)) : F._NomeEscola = VencimentosService.Texto(esc.Rows(0)(1))
                Return F
            End If
            Dim r = dt.Rows(0)
            F._PKFicheiroADM = CInt(r("PK_FicheiroADM")) : F._CodigoServico = VencimentosService.Texto(r("Codigo_Servico")) : F._NIPCEscola = VencimentosService.Texto(r("NIPC_Escola"))
            F._NomeEscola = VencimentosService.Texto(r("Nome_Escola")) : F._NumeroFicheiro = VencimentosService.Inteiro(r("Numero_Ficheiro"))
            ' Lines come sorted by beneficiary name, then reporting month, which is also the order
            ' they are written out by CriaFicheiroExportacaoADM.
            For Each x As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM FicheiroADMLinhas WHERE FK_FicheiroADM = @f ORDER BY Nome_Beneficiario, AnoMes_Reporte", SQL.Parameter("f", F._PKFicheiroADM)).Rows
                Dim L As New DTOLinhaFicheiroADM With {._PKLinhaFicheiroADM = CInt(x("PK_LinhaFicheiroADM")), ._FKPessoal = CInt(x("FK_Pessoal"))}
                For Each c In Colunas
                    ' DBNull becomes Nothing, so the late-bound assignment leaves the property at
                    ' its type's default instead of failing on a DBNull value.
                    CallByName(L, Propriedade(c), CallType.Let, If(IsDBNull(x(c)), Nothing, x(c)))
                Next
                F._FicheiroADMValores.Add(L)
            Next
            Return F
        End Function

        ''' <summary>Saves the file's header (made on the first save) and returns its key.</summary>
        Public Function GravaRegistoFicheiroADM(IDEscola As Integer, F As DTOFicheiroADM, LogUtilizador As String) As Integer
            ' The ON DUPLICATE KEY clause turns a repeat save into an update of the header fields
            ' and DataAlteracao, so DataCriacao keeps the first save's time.
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO FicheiroADM (Fk_Escola, Ano, Mes, Codigo_Servico, NIPC_Escola, Nome_Escola, Numero_Ficheiro, DataCriacao, Utilizador) VALUES (@e, @a, @m, @c, @n, @nome, @num, NOW(), @u) " &
                  "ON DUPLICATE KEY UPDATE Codigo_Servico = @c, NIPC_Escola = @n, Nome_Escola = @nome, Numero_Ficheiro = @num, DataAlteracao = NOW(), Utilizador = @u",
                  SQL.Parameter("e", IDEscola), SQL.Parameter("a", F._Ano), SQL.Parameter("m", F._Mes), SQL.Parameter("c", F._CodigoServico), SQL.Parameter("n", F._NIPCEscola),
                  SQL.Parameter("nome", F._NomeEscola), SQL.Parameter("num", F._NumeroFicheiro), SQL.Parameter("u", LogUtilizador))
            ' The key is read back by school, year and month, so the same query serves both the
            ' insert and the update path; it is also stored in F so later line saves can use it.
            F._PKFicheiroADM = CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_FicheiroADM FROM FicheiroADM WHERE Fk_Escola = @e AND Ano = @a AND Mes = @m",
                                          SQL.Parameter("e", IDEscola), SQL.Parameter("a", F._Ano), SQL.Parameter("m", F._Mes)).Rows(0)(0))
            Return F._PKFicheiroADM
        End Function

        ''' <summary>Saves a line of the file (a new one when its key is 0) and returns its key.</summary>
        Public Function GravaLinhaFicheiroADM(PK_Ficheiro As Integer, L As DTOLinhaFicheiroADM, Manual As Boolean, LogUtilizador As String) As Integer
            ' Any manual save marks the line as changed by hand; a non-manual save never clears
            ' flags already set.
            If Manual Then L._AlteracaoManual = True
            ' Only a manual save of a new line (key 0) marks it as a manual record, e.g. a line
            ' added in the editor versus one edited there.
            If Manual AndAlso L._PKLinhaFicheiroADM = 0 Then L._RegistoManual = True
            ' One list serves both statements: the UPDATE uses @pk and not @f, the INSERT uses @f
            ' and not @pk.
            Dim ps As New List(Of MySqlConnector.MySqlParameter) From {SQL.Parameter("pk", L._PKLinhaFicheiroADM), SQL.Parameter("f", PK_Ficheiro), SQL.Parameter("p", L._FKPessoal)}
            ps.AddRange(Colunas.Select(Function(c) SQL.Parameter(c, CallByName(L, Propriedade(c), CallType.Get))))
            If L._PKLinhaFicheiroADM > 0 Then
                ' Expands to "Numero_Processo = @Numero_Processo, Nome_Beneficiario =
                ' @Nome_Beneficiario, …" for every column in Colunas.
                SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroADMLinhas SET FK_Pessoal = @p, " & String.Join(", ", Colunas.Select(Function(c) c & " = @" & c)) & " WHERE PK_LinhaFicheiroADM = @pk", ps.ToArray())
            Else
                ' The insert and LAST_INSERT_ID run in one batch so the new key comes back with
                ' it; storing it in L means a second save of the same object updates instead of
                ' inserting again.
                L._PKLinhaFicheiroADM = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO FicheiroADMLinhas (FK_FicheiroADM, FK_Pessoal, " & String.Join(", ", Colunas) & ") VALUES (@f, @p, " &
                                                   String.Join(", ", Colunas.Select(Function(c) "@" & c)) & "); SELECT LAST_INSERT_ID();", ps.ToArray()).Rows(0)(0))
            End If
            ' After either path the header's modification time and user are touched.
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroADM SET DataAlteracao = NOW(), Utilizador = @u WHERE PK_FicheiroADM = @f", SQL.Parameter("u", LogUtilizador), SQL.Parameter("f", PK_Ficheiro))
            Return L._PKLinhaFicheiroADM
        End Function

        ''' <summary>
        ''' The header is found through the line, so the UPDATE must run before the DELETE; in the
        ''' other order the subquery would match nothing and the header would not be touched.
        ''' </summary>
        Public Sub ApagaLinhaFicheiroADM(PK_Linha As Integer, LogUtilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroADM SET DataAlteracao = NOW(), Utilizador = @u WHERE PK_FicheiroADM = (SELECT FK_FicheiroADM FROM FicheiroADMLinhas WHERE PK_LinhaFicheiroADM = @l); " &
                  "DELETE FROM FicheiroADMLinhas WHERE PK_LinhaFicheiroADM = @l", SQL.Parameter("u", LogUtilizador), SQL.Parameter("l", PK_Linha))
        End Sub

        ''' <summary>
        ''' Writes the month's ADM file (FicheiroDescontosADM: the header and one Linha per beneficiary; with a funding source,
        ''' only its lines with their values of that source) in the folder and returns its path.
        ''' </summary>
        Public Function CriaFicheiroExportacaoADM(Ano As Integer, Mes As Integer, Pasta As String, NomeFicheiro As String, F As DTOFicheiroADM, NumeroFicheiro As String,
                                                  NumeroBeneficiarios As Integer, TotalDescontos As Double, FF As Integer) As String
            ' Rounds to two places and always writes a point decimal with no grouping, e.g. 1234.5
            ' → "1234.50", whatever the machine's culture.
            Dim Valor = Function(v As Double) GLOBAL_.UtilService.Arredonda(v, 2).ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            ' AnoMes is the year followed by a two-digit month from GetMesNormalDoMesAdicional,
            ' e.g. a month value of 3 writes as "03".
            Dim raiz As New XElement("FicheiroDescontosADM", New XElement("Cabecalho", New XElement("CodigoServico", F._CodigoServico), New XElement("NIPC", F._NIPCEscola),
                New XElement("Nome", F._NomeEscola), New XElement("AnoMes", Ano & Format(UtilVencimentosService.GetMesNormalDoMesAdicional(Mes), "00")), New XElement("NumeroFicheiro", NumeroFicheiro),
                New XElement("NumeroBeneficiarios", NumeroBeneficiarios), New XElement("TotalDescontos", Valor(TotalDescontos))))
            ' The order 111, 123, 242 must match the arrays of per-source values on the line that
            ' indexes them below.
            Dim ffs = {GLOBAL_.FFService.GetFF_111(Ano, ""), GLOBAL_.FFService.GetFF_123(Ano, Mes, ""), UtilVencimentosService.GetFF242(Ano)}
            For Each L In F._FicheiroADMValores
                ' With FF = 0 every line is written with its final totals.
                Dim r = L._RemuneracaoFinal, d = L._DescontoFinal
                If FF <> 0 Then
                    ' Lines whose funding source text does not contain the FF code are left out of
                    ' the file.
                    If InStr(CStr(L._FonteFinanciamento), CStr(FF), CompareMethod.Text) = 0 Then Continue For
                    ' The position of the FF code among the three codes picks the matching
                    ' per-source pay and deduction, e.g. the 123 code gives index 1 →
                    ' Remun123_Valor and Desconto123_Valor.
                    Dim i = Array.IndexOf(ffs, CStr(FF))
                    r = {L._Remun111Valor, L._Remun123Valor, L._Remun242Valor}(i) : d = {L._Desconto111Valor, L._Desconto123Valor, L._Desconto242Valor}(i)
                End If
                Dim linha As New XElement("Linha", New XElement("NUB", L._NUBBeneficiario), New XElement("NIF", L._NIFBeneficiario), New XElement("Nome", L._NomeBeneficiario))
                ' In VB a Nothing string compares equal to "", so a null NISS or NCGA also omits
                ' the element.
                If L._NISSBeneficiario <> "" Then linha.Add(New XElement("NISS", L._NISSBeneficiario))
                If L._NCGABeneficiario <> "" Then linha.Add(New XElement("NCGA", L._NCGABeneficiario))
                ' Val turns the stored text into a number, giving 0 for text that does not start
                ' with digits.
                linha.Add(New XElement("AnoMesReporte", L._AnoMesReporte), New XElement("TipoMovimento", Val(L._TipoMovimento)))
                ' The transfer block is written only for a non-zero transfer type.
                If Val(L._TipoTransferencia) <> 0 Then linha.Add(New XElement("Transferencia", New XElement("Tipo", Val(L._TipoTransferencia)), New XElement("NIPC", L._NIPCTransferencia), New XElement("Data", L._DataTransferencia)))
                linha.Add(New XElement("Remuneracao", Valor(r)), New XElement("Desconto", Valor(d)))
                raiz.Add(linha)
            Next
            ' Backslashes are turned into the platform's separator so a Windows-style folder also
            ' works elsewhere.
            Dim caminho = IO.Path.Combine(Pasta.Replace("\"c, IO.Path.DirectorySeparatorChar), NomeFicheiro)
            ' Creates any missing folders on the path; an existing folder is left as it is.
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(caminho))
            Call New XDocument(New XDeclaration("1.0", "UTF-8", Nothing), raiz).Save(caminho)
            Return caminho
        End Function

        ''' <summary>The file checked against the schemas (.xsd) of the folder: one line per error, empty when valid.</summary>
        Public Function ValidaFicheiroADM_XML(Caminho As String, PastaXSD As String) As System.Text.StringBuilder
            ' Validation is delegated to ExportacoesService's ADSE routine, run against the .xsd
            ' files of PastaXSD.
            Return New ExportacoesService().ValidaFicheiroADSE_XML(Caminho, PastaXSD)
        End Function

        ''' <summary>
        ''' Only a saved header (key &gt; 0) is stamped; with key 0 no row matches and nothing
        ''' changes.
        ''' </summary>
        Public Sub GravaRegistoGerouFicheiroADM(F As DTOFicheiroADM, LogUtilizador As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE FicheiroADM SET DataGeracao = NOW(), Utilizador = @u WHERE PK_FicheiroADM = @f", SQL.Parameter("u", LogUtilizador), SQL.Parameter("f", F._PKFicheiroADM))
        End Sub

    End Class

End Namespace
