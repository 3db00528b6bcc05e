Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class ExportacoesService

        ''' <summary>A multi-currency school's SEPA transfer (pain.001.001.03) of the given lines, each paying its amount; returns the XSD errors, "" when valid.</summary>
        Public Function BuildXml_SEPA_MultiMoeda(NIFEscola As String, Referencia As String, IBANEscola As String, SWIFTEscola As String, DataTransferencia As Date,
                                                 Linhas As List(Of DTOLinhaFicheiroBancoMultiMoeda), Moeda As String, Caminho As String, CaminhoXSD As String, Sequencia As Integer) As String
            ' The year and month come from the transfer date, and the school's NIF becomes the
            ' base of the file's id.
            Return SEPAMultiMoeda(DataTransferencia.Year, DataTransferencia.Month, NIFEscola, Referencia, IBANEscola, SWIFTEscola, DataTransferencia, Linhas, Caminho, CaminhoXSD, Sequencia, False)
        End Function

        ''' <summary>The same for the Treasury (DGT/IGCP): the file's id carries the school's DGT code and the file number.</summary>
        Public Function BuildXml_SEPA_DGT_Angola(Ano As Integer, Mes As Integer, Referencia As String, IBANEscola As String, SWIFTEscola As String, DataTransferencia As Date,
                                                 Linhas As List(Of DTOLinhaFicheiroBancoMultiMoeda), Caminho As String, CaminhoXSD As String, CodigoDGT As String, NumeroFicheiro As String,
                                                 Sequencia As Integer, NIFEscola As String) As String
            ' The DGT code and file number take the NIF's place. BuildXml_SEPA keeps only their
            ' digits for the id.
            Return SEPAMultiMoeda(Ano, Mes, CodigoDGT & NumeroFicheiro, Referencia, IBANEscola, SWIFTEscola, DataTransferencia, Linhas, Caminho, CaminhoXSD, Sequencia, True)
        End Function

        Private Function SEPAMultiMoeda(Ano As Integer, Mes As Integer, Id As String, Referencia As String, IBANEscola As String, SWIFTEscola As String, DataTransferencia As Date,
                                        Linhas As List(Of DTOLinhaFicheiroBancoMultiMoeda), Caminho As String, CaminhoXSD As String, Sequencia As Integer, DGT As Boolean) As String
            ' Every line is treated as paid from funding source 111 of the year.
            Dim FF = CInt(GLOBAL_.FFService.GetFF_111(Ano, ""))
            ' Each line's whole amount goes into Valor_111Receber. ValorBanco, given only source
            ' 111, then returns exactly that amount, rounded to cents.
            Dim L = Linhas.Select(Function(x) New DTOLinhaFicheiroBanco With {.FK_Pessoal = x._FKPessoal, .Numero_Processo = x._NumeroProcesso, .Nome_Funcionario = x._NomeFuncionario,
                ._IBANFuncionario = x._IBANFuncionario, ._BICSWIFTFuncionario = x._BICSWIFTFuncionario, .Valor_111Receber = x._ValorReceber, .Valor_Receber = x._ValorReceber}).ToList()
            ' The transfer is never marked urgent. Building the XML, saving it and validating it
            ' all happen in BuildXml_SEPA.
            Return BuildXml_SEPA(Ano, Mes, Id, Referencia, IBANEscola, SWIFTEscola, DataTransferencia, L, New List(Of Integer) From {FF}, Caminho, CaminhoXSD, Sequencia, False, DGT)
        End Function

    End Class

End Namespace
