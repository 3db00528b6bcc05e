' Builds the monthly deduction payment forms (guias) and their listings for a chosen year and
' month, then delivers them as one download and, where asked, as emails. A click on the report
' button checks the period and opens a selection dialog whose PodeImprimir event calls GeraMapa
' with the chosen guias and output options. For each guia, GeraMapa picks by deduction type which
' Crystal Reports documents to build through the ImprimeMapa functions. It collects the ones to
' print in a local list and queues the ones to email in _ListaParaEmail. Printed streams are
' merged into one PDF, or sent as a .doc or as a zip of .doc files. Queued emails are then sent by
' GeraEmails on a progress-bar task, with TerminouEmail reporting the outcome, and the period and
' decimal separator are stored in fields at click time, so cmdReport_Click must run before any
' later step.
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports InovarMais.Core.Shared
Imports InovarServices
Imports Gizmox.WebGUI.Forms
Imports TaskBarEx
Imports InovarServices.EMAIL
''' <summary>
''' Exposed through IAmReportButton, so a host can list it by its short and long names and start it
''' through Print exactly as a user click would.
''' </summary>
Public Class PE36
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' Shared instance used only to turn whole numbers into words with PorExtenso2 when amounts are
    ''' written out in full.
    ''' </summary>
    Private ServicoUtil As New GLOBAL_.UtilService

    ''' <summary>
    ''' Refilled on every click from the platform's decimal separator; GetQuantiaEntregue,
    ''' ImprimeMapa040 and ImprimeMapa093 split amounts on it, so it must be set before any document
    ''' is built.
    ''' </summary>
    Private SeparadorDecimal As String = ""

    ''' <summary>
    ''' Year and month of the run, taken from the guias menu selection at click time; zero in either
    ''' one stops the run. ImprimeMapa36_IRS reads these fields directly for the FF names instead of
    ''' using its own parameters.
    ''' </summary>
    Private AnoImp As Integer = 0
    Private MesImp As Integer = 0

    ''' <summary>
    ''' _ErroBarraProgresso holds an exception that escaped the start of the email task, and
    ''' _ResultEmail holds one message per failed email. AbreProgressoEmail clears both, and
    ''' TerminouEmail reads both.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    Private _ResultEmail As New List(Of String)

    ''' <summary>
    ''' Copies of the school name and mail settings, taken from UserHelper in AbreProgressoEmail so
    ''' that GeraEmails reads only these fields while it runs on the progress-bar task.
    ''' </summary>
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _EmailSMTP As String = ""
    Private _EmailLoginSMTP As String = ""
    Private _EmailPasswSMTP As String = ""
    Private _EmailPortaSMTP As String = ""
    Private _EmailSSL As Boolean = True
    Private _EmailParaVencimentos As String = ""
    Private _EmailNomeAmigavel As String = ""

    ''' <summary>
    ''' Identity of the signed-in user and caller IP, also captured before the task starts;
    ''' GeraEmails stores them with every sent-email record.
    ''' </summary>
    Private _TipoUtilizadorProgramaNome As String = ""
    Private _TipoIDUtilizadorProgramaPKUtilizador As Integer = 0
    Private _TipoTipoUtilizadorPrograma As String = ""
    Private _TipoIDUtilizadorProgramaPKPessoal As Integer = 0
    Private _EnderecoIP As String = ""

    ''' <summary>
    ''' Progress dialog for the email batch, created anew for each batch; GeraEmails checks it for
    ''' Nothing before every progress report.
    ''' </summary>
    Private PBar As FrmProgressBar

    ''Adicionado para o i9 ID=4201 ---> Versão:2013.466.0.2256
    Private _LogUtilizadorIP As String = ""

    ''' <summary>
    ''' Emails queued by GeraMapa, one per document to send. Item1 is the guia, Item2 the label used
    ''' in progress text, error messages and the sent record, Item3 the recipient address, Item4 the
    ''' subject, Item5 the filled body and Item6 the document bytes. Cleared at the start of each
    ''' GeraMapa run.
    ''' </summary>
    Private _ListaParaEmail As New List(Of Tuple(Of DTOGuiaDescontoVencimento, String, String, String, String, Byte()))
    ''' <summary>
    ''' Output format of the last GeraMapa run; GeraEmails uses it to name the generated attachment
    ''' Guia.doc or Guia.pdf.
    ''' </summary>
    Private _ImpWord As Boolean = False

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name is whatever tooltip is set on the report button.
            Return ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            ' The short report name is the button's caption.
            Return cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            ' This report is always declared as not sensitive under RGPD.
            Return False
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Goes through the button's click handler, so a print started by the host gets the same
        ' period check and selection dialog as a user click.
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click
        ' The period comes from the guias menu selection and is kept in fields because GeraMapa
        ' and the ImprimeMapa functions read it later.
        AnoImp = ReportingHelper.Reporting_MenuGuias_AnoSeleccionado
        MesImp = ReportingHelper.Reporting_MenuGuias_MesSeleccionado

        ' Read on every click so amount-to-words conversions split on the separator in force now.
        SeparadorDecimal = GLOBAL_.UtilService.DaCaracterSeparadorDecimal()

        ' Either part at zero means no period was chosen, so no dialog opens and nothing is built.
        If (AnoImp = 0) Or (MesImp = 0) Then
            MostraMessageBox("Impressões", "Ano/Mês inválido.")
            Return
        End If

        Dim fGD As New Pessoal.EscolherGuiasDescontos
        ' GeraMapa runs only when the dialog raises PodeImprimir with the user's selection, so the
        ' handler must be attached before the dialog is shown.
        AddHandler fGD.PodeImprimir, AddressOf GeraMapa
        ' Loads the guias of the chosen period into the dialog before it opens.
        fGD.PopulateForm(AnoImp, MesImp)
        fGD.ShowDialog() ' <<--- ShowDialog() deve ser a última linha de instrução de codigo neste evento.
    End Sub

    ''' <summary>
    ''' Handles the dialog's choice. L holds the chosen guias, GuiaCGATransferencia picks the
    ''' transfer layout for type 4, ImpWord picks Word instead of PDF, JuntarFuncsADSE and
    ''' ListagensSeparadas shape the PE036 listing data and layout, and DataGuiaEntrega is written
    ''' in words on the guias. Each guia gives zero to three documents: print-flagged ones go to
    ''' Mapas and email-flagged ones to _ListaParaEmail.
    ''' </summary>
    Private Sub GeraMapa(ByVal L As List(Of DTOGuiaDescontoVencimento) _
                                                      , ByVal GuiaCGATransferencia As Boolean _
                                                      , ByVal ImpWord As Boolean _
                                                      , ByVal JuntarFuncsADSE As Boolean _
                                                      , ByVal ListagensSeparadas As Boolean _
                                                      , ByVal DataGuiaEntrega As Date)
        ' The wait cursor stays until the end; the early return for no data resets it itself.
        Cursor = Cursors.WaitCursor

        ' Fresh service instances for this run; PessoalService and UtilService here are locals and
        ' are separate from the ServicoUtil field.
        Dim ImpService As New ImpressoesService
        Dim DescService As New DescontosService
        Dim PessoalService As New PessoalService
        Dim UtilService As New UtilService
        Dim DT As DataTable

        ' Streams to print, in the order they are built, so each guia's documents stay together in
        ' the merged output.
        Dim Mapas As New List(Of IO.Stream)
        Dim MapaTemp As IO.Stream

        ' Cleared so emails from a previous run are not sent again; the email task reads this list
        ' only after the loop has filled it.
        _ListaParaEmail.Clear()
        ' Kept for GeraEmails, which names the generated attachment from it.
        _ImpWord = ImpWord

        ' Month name in words, used in every email body and on every document built below.
        Dim MesGuia As String = DaNomeMes(MesImp, False)

        ' Every guia is handled on its own; an exception in any step leaves the loop and nothing
        ' of this run is downloaded or emailed.
        For Each DTOGuia In L
            ' Data_Pagamento carries the dialog's two choices as text split by "##": the first
            ' part is the print flag and the second the email flag, e.g. "True##False" prints this
            ' guia's documents without emailing them. Both parts must be present and convertible
            ' to Boolean.
            Dim arr() As String = Split(DTOGuia.Data_Pagamento, "##")

            Dim ImprimeGuia As Boolean = CType(arr(0), Boolean)
            Dim EnviarEmail As Boolean = CType(arr(1), Boolean)

            Dim DTODesc As DTODescontos
            ' Deduction entity data: name, address lines, postal code, tax number and account,
            ' used on the documents and in the email text.
            DTODesc = DescService.DaDadosDesconto(DTOGuia.FK_Desconto)

            Dim T As String = ""
            Dim NIFGuia As String = ""
            Dim NomeFuncionario As String = ""
            Dim CargoIntermedio As String = ""

            ' Subject and body are built for every guia, even when its email flag is off.
            Dim Assunto_EmailGuia As String = String.Concat(UserHelper.EscolaNomeEscolaImpressao, " - Entrega de guia nº ", DTOGuia.Numero_Guia)
            Dim Corpo_EmailGuia As String = String.Concat("Vai o Conselho Administrativo do Estabelecimento de Ensino ", UserHelper.EscolaNomeEscolaImpressao, " entregar no cofre da Caixa Geral de Depósitos ")
            ' The body keeps {0}{1} placeholders right after the month name, filled with
            ' NomeFuncionario and CargoIntermedio by FormatWith when an email is queued. On every
            ' path that queues an email both are still empty at that point, so the placeholders
            ' disappear; only the type 9 path sets them, and that path queues no email.
            Corpo_EmailGuia += "a quantia de " & GetQuantiaEntregue(DTOGuia.Valor_Guia) & ", importância proveniente dos descontos constantes das folhas do mês de " & MesGuia & "{0}{1}, "
            Corpo_EmailGuia += "para crédito do(a) " & DTODesc.Desconto & "."
            Corpo_EmailGuia += String.Concat("<br/><br/>Com os melhores cumprimentos,")
            Corpo_EmailGuia += String.Concat("<br/>", UserHelper.EscolaNomeEscolaImpressao)
            ' This is a label, not a file name. The attachment itself is "Guia.pdf", or "Guia.doc" for Word output.
            Dim NomeAnexoPDF As String = String.Concat(" - Guia Nº ", DTOGuia.Numero_Guia, " (", DTOGuia.Descricao_Guia, ")")

            ' A non-blank second address line is added on a new line; the type 6 path later turns
            ' these line breaks into commas.
            Dim Morada As String = DTODesc.Morada

            If Trim(DTODesc.Morada2) <> "" Then
                Morada = String.Concat(Morada, vbCrLf, DTODesc.Morada2)
            End If

            ' NIFGuia stays empty when the entity has no tax number; for type 9 a penhora record
            ' with a NIF replaces it further down.
            If Not IsDBNull(DTODesc.NumCF) Then
                NIFGuia = DTODesc.NumCF
            End If

            ' T is the subject printed on the cover letter from ImprimeMapa038. Codes 3 and 33
            ' share one label, and a code not listed here leaves T empty, so that letter prints
            ' without a subject.
            Select Case DTOGuia.Tipo_Desconto

                Case 1
                    T = "Descontos Seguradoras"
                Case 2
                    T = "Descontos Sindicais"
                Case 3, 33
                    T = "Descontos ADSE"
                Case 4
                    T = "Descontos CGA"
                Case 5
                    T = "Descontos IRS"
                Case 6
                    T = "Descontos CPME"
                Case 7
                    T = "Descontos CPFAE"
                Case 8
                    T = "Descontos ASSP"
                Case 9
                    T = "Descontos PENH"
                Case 10
                    T = "Descontos DGI"
                Case 11
                    T = "Descontos de Reposições"
                Case 12
                    T = "Descontos Segurança Social"
                Case 13
                    T = "Descontos Pensão Alimentos"
                Case 45
                    T = "Descontos Diversos"
                Case 55
                    T = "Descontos IRS (independentes)"
                Case 60
                    T = "Descontos Caixa Religiosa"
            End Select

            ' Type 4 builds a single form through ImprimeMapa093; it is printed and emailed by
            ' itself, with no cover letter or listing.
            If DTOGuia.Tipo_Desconto = 4 Then
                Dim DataGuiaCGA As String
                ' Rearranges Data_Guia from day/month/year order to year-month-day by fixed
                ' positions: characters 7 to 10 are the year, 4 and 5 the month, 1 and 2 the day,
                ' joined by Chr(45) hyphens. Data_Guia must therefore have a two-digit day, a
                ' two-digit month and a four-digit year in that order.
                DataGuiaCGA = Mid(DTOGuia.Data_Guia, 7, 4) & Chr(45) & Mid(DTOGuia.Data_Guia, 4, 2) & Chr(45) & Mid(DTOGuia.Data_Guia, 1, 2)

                ' Hyphens in the entity's account number are printed as dots on this form.
                MapaTemp = ImprimeMapa093(GuiaCGATransferencia, _
                                                                         DTOGuia.Valor_Guia, _
                                                                         AnoImp, _
                                                                         MesImp, _
                                                                         DataGuiaCGA, _
                                                                         Replace(DTODesc.NumConta, "-", "."), _
                                                                         ImpWord, _
                                                                         DTOGuia.Registo_Manual)
                If MapaTemp IsNot Nothing Then
                    If ImprimeGuia Then
                        Mapas.Add(MapaTemp)
                    End If
                    If EnviarEmail Then
                        ' For type 4 the form itself is the attachment, so the same stream can be
                        ' both printed and emailed.
                        _ListaParaEmail.Add(Tuple.Create(DTOGuia, NomeAnexoPDF, DTOGuia._EmailEntidadeGuia, Assunto_EmailGuia, Corpo_EmailGuia.FormatWith(NomeFuncionario, CargoIntermedio), MapaTemp.AsByteArray))
                    End If
                End If

            ElseIf DTOGuia.Tipo_Desconto = 5 Then

                ' Manual IRS guias get only a filled payment guia, which is printed but never
                ' queued for email; other IRS guias get the IRS listing, which can be printed,
                ' emailed or both.
                If DTOGuia.Registo_Manual Then
                    Dim GuiaTemp As IO.Stream = Nothing

                    GuiaTemp = ImprimeMapa039(DTODesc.Desconto, DTOGuia.Numero_Guia, DTODesc.NumConta, DTOGuia.Valor_Guia,
                      AnoImp, MesGuia, CargoIntermedio, UserHelper.EscolaNomeTipoOrgaoAdministrativo, UserHelper.EscolaNomeDoAdministrativo,
                      ImpWord, DataGuiaEntrega, NIFGuia)

                    If GuiaTemp IsNot Nothing Then
                        If ImprimeGuia Then
                            Mapas.Add(GuiaTemp)
                        End If
                    End If
                Else

                    ' The last argument is True only when the guia's _TipoRendimentoIRS is "H".
                    Dim DT36 As DataTable = ImpService.ImprimirMapa036_IRS(UserHelper.IDDaEscola,
                                                                              AnoImp,
                                                                              MesImp,
                        (DTOGuia._TipoRendimentoIRS = "H"))

                    ' The listing's totals are worked out inside ImprimeMapa36_IRS from the rows
                    ' of DT36.
                    Dim Mapa36_IRS As IO.Stream = Nothing

                    Mapa36_IRS = ImprimeMapa36_IRS(DTODesc.Desconto,
                                                   AnoImp,
                                                   MesGuia,
                                                   DT36,
                                                   ImpWord)
                    If Mapa36_IRS IsNot Nothing Then
                        If ImprimeGuia Then
                            Mapas.Add(Mapa36_IRS)
                        End If
                        If EnviarEmail Then
                            _ListaParaEmail.Add(Tuple.Create(DTOGuia, NomeAnexoPDF, DTOGuia._EmailEntidadeGuia, Assunto_EmailGuia, Corpo_EmailGuia.FormatWith(NomeFuncionario, CargoIntermedio), Mapa36_IRS.AsByteArray))
                        End If
                    End If
                End If

            ElseIf DTOGuia.Tipo_Desconto = 555 Then
                '' o tipo de desconto 555 é apenas um arranjo para o facto dos descontos de 
                '' maternidade do IRS Social terem codigo de consignação 110330
                '' e deverem seguir as mesmas regras do codigo de consignação 110190
                '' Passagem para 110239 de descontos de doença efectuada em 2021 04 21
                If DTOGuia.Registo_Manual Then
                    Dim GuiaTemp As IO.Stream = Nothing

                    GuiaTemp = ImprimeMapa039(DTODesc.Desconto, DTOGuia.Numero_Guia, DTODesc.NumConta, DTOGuia.Valor_Guia,
                      AnoImp, MesGuia, CargoIntermedio, UserHelper.EscolaNomeTipoOrgaoAdministrativo, UserHelper.EscolaNomeDoAdministrativo,
                      ImpWord, DataGuiaEntrega, NIFGuia)

                    If GuiaTemp IsNot Nothing Then
                        If ImprimeGuia Then
                            Mapas.Add(GuiaTemp)
                        End If
                    End If
                Else

                    ' Same flow as type 5, but the rows come from ImprimirMapa036_IRSS, which
                    ' takes no income-type argument.
                    Dim DT36 As DataTable = ImpService.ImprimirMapa036_IRSS(UserHelper.IDDaEscola,
                                                                              AnoImp,
                                                                              MesImp)

                    Dim Mapa36_IRS As IO.Stream = Nothing

                    ' Reuses the type 5 IRS layout, so these rows must carry the same six value
                    ' columns that ImprimeMapa36_IRS sums.
                    Mapa36_IRS = ImprimeMapa36_IRS(DTODesc.Desconto,
                                                   AnoImp,
                                                   MesGuia,
                                                   DT36,
                                                   ImpWord)
                    If Mapa36_IRS IsNot Nothing Then
                        If ImprimeGuia Then
                            Mapas.Add(Mapa36_IRS)
                        End If
                        If EnviarEmail Then
                            _ListaParaEmail.Add(Tuple.Create(DTOGuia, NomeAnexoPDF, DTOGuia._EmailEntidadeGuia, Assunto_EmailGuia, Corpo_EmailGuia.FormatWith(NomeFuncionario, CargoIntermedio), Mapa36_IRS.AsByteArray))
                        End If
                    End If
                End If

            Else
                '' Neste ELSE temos todos presentes todos os tipos de desconto que não são IRS.

                Dim ComprovativoGuiaTemp As IO.Stream = Nothing
                ' Stays Nothing unless a type 9 penhora is found; the guia step below checks it
                ' again for the consignee name and NIF.
                Dim DTOPenhora As DTOPessoalPenhora = Nothing

                ' Local copy, so a penhora IBAN can replace the entity account for this guia only.
                Dim NumConta As String = DTODesc.NumConta

                ' Type 9 looks up the penhora matching this school, period, description, amount
                ' and person; when one is found, its entity data takes priority on both the cover
                ' letter and the guia.
                If DTOGuia.Tipo_Desconto = 9 Then
                    Dim PService = New PenhorasService
                    DTOPenhora = PService.GetDadosPenhoraParaImprGuia(UserHelper.IDDaEscola,
                                                                       AnoImp,
                                                                       MesImp,
                                                                       DTOGuia.Descricao_Guia,
                                                                       DTOGuia.Valor_Guia,
                                                                       DTOGuia._FKPessoalDesconto)
                    If DTOPenhora Is Nothing Then
                        ' No penhora found: the cover letter falls back to the deduction entity,
                        ' exactly as for the other types.
                        ComprovativoGuiaTemp = ImprimeMapa038(DTODesc.Desconto, Morada,
                                                        DTODesc.Codigo_Postal, T, "",
                                                        "", AnoImp, MesGuia, "Tesoureiro(a)",
                                                        UserHelper.EscolaNomeDoTesoureiro,
                                                        ImpWord)
                    Else
                        ' Each penhora field falls back to the deduction entity's value when
                        ' empty.
                        Dim NomeEntidade As String = If(DTOPenhora._NomeEntidade = "", DTODesc.Desconto, DTOPenhora._NomeEntidade)
                        Dim MoradaEntidade As String = If(DTOPenhora._MoradaEntidade = "", Morada, DTOPenhora._MoradaEntidade)
                        ' The postal code is assembled as CP4-CP3 Localidade; when all three parts
                        ' are empty it becomes a hyphen and a space, two characters, which fails
                        ' the length test and falls back to the entity's postal code.
                        Dim CP As String = DTOPenhora._CP4 & "-" & DTOPenhora._CP3 & " " & DTOPenhora._CPLocalidade
                        If Len(CP) < 5 Then
                            CP = DTODesc.Codigo_Postal
                        End If
                        ' A non-blank penhora IBAN replaces the account printed on the payment
                        ' guia.
                        If Trim(DTOPenhora._IBANEntidade) <> "" Then
                            NumConta = DTOPenhora._IBANEntidade
                        End If
                        ' A Nothing process number prints as an empty string.
                        Dim Processo As String = If(DTOPenhora._NumeroPenhora Is Nothing, "", DTOPenhora._NumeroPenhora)

                        ComprovativoGuiaTemp = ImprimeMapa038(NomeEntidade, MoradaEntidade,
                                                        CP, T, Processo,
                                                        "", AnoImp, MesGuia, "Tesoureiro(a)",
                                                        UserHelper.EscolaNomeDoTesoureiro,
                                                        ImpWord)
                    End If
                Else
                    ' Every non-IRS type other than 9 gets the same cover letter, addressed to the
                    ' deduction entity and signed by the treasurer.
                    ComprovativoGuiaTemp = ImprimeMapa038(DTODesc.Desconto, Morada,
                                                        DTODesc.Codigo_Postal, T, "",
                                                        "", AnoImp, MesGuia, "Tesoureiro(a)",
                                                        UserHelper.EscolaNomeDoTesoureiro,
                                                        ImpWord)
                End If

                ' The cover letter is printed when flagged, but it is never queued for email.
                If ComprovativoGuiaTemp IsNot Nothing Then
                    If ImprimeGuia Then
                        Mapas.Add(ComprovativoGuiaTemp)
                    End If
                End If

                Dim GuiaTemp As IO.Stream = Nothing
                Dim MapaTemp36 As IO.Stream = Nothing
                ' Only type 11 narrows the listing to one person by passing _FKPessoalDesconto;
                ' every other type passes 0.
                Dim CodFF As Integer = 0
                If DTOGuia.Tipo_Desconto = 11 Then
                    CodFF = DTOGuia._FKPessoalDesconto
                End If

                ' Listing rows for this deduction are loaded for every non-IRS type; type 6
                ' replaces them below, type 80 also sums them into its guia, and type 9 builds
                ' nothing from them.
                DT = ImpService.ImprimirMapa036(UserHelper.IDDaEscola,
                                             AnoImp,
                                             MesImp,
                                             DTOGuia.FK_Desconto,
                                             JuntarFuncsADSE,
                                             CodFF)

                ' Type 6 gets its own deposit form from ImprimeMapa040 and a listing from
                ' ImprimirMapa041 with ImprimeMapa41 instead of the PE036 listing.
                If DTOGuia.Tipo_Desconto = 6 Then
                    ' Default bank label and account, each replaced below when the entity has a
                    ' non-blank address or account.
                    Dim Banco As String = "C.G.D / Rua Áurea"
                    Dim NumContaCPME As String = "0697 900 406 - 417"
                    If Trim(Morada) <> "" Then
                        ' The bank label keeps its fixed prefix and joins the address lines with
                        ' ", " so it prints on one line.
                        Banco = "C.G.D / " & Replace(Morada, vbCrLf, ", ")
                    End If
                    If Trim(DTODesc.NumConta) <> "" Then
                        NumContaCPME = DTODesc.NumConta
                    End If

                    GuiaTemp = ImprimeMapa040(Banco,
                                              DTOGuia.Numero_Guia,
                                              NumContaCPME,
                                              DTOGuia.Valor_Guia,
                                              AnoImp,
                                              MesGuia,
                                              UserHelper.EscolaNomeTipoOrgaoAdministrativo,
                                              UserHelper.EscolaNomeDoAdministrativo,
                                              ImpWord,
                                              DataGuiaEntrega)

                    ' The type 6 rows replace the PE036 rows loaded above; this call also takes
                    ' the deduction type code.
                    DT = ImpService.ImprimirMapa041(UserHelper.IDDaEscola,
                                                    AnoImp,
                                                    MesImp,
                                                    DTOGuia.FK_Desconto,
                                          DTOGuia.Tipo_Desconto)

                    MapaTemp36 = ImprimeMapa41(DTODesc.Desconto,
                                               AnoImp,
                                               MesGuia,
                                               DT,
                                               ImpWord)

                Else
                    If DTOGuia.Tipo_Desconto = 9 Then
                        Dim Proc As Integer = -1
                        ' The process number is read from the 14th character of Descricao_Guia to
                        ' its end, only when the description is longer than 14 characters, e.g. a
                        ' 20-character description yields characters 14 to 20. A short
                        ' description, or text that is not an integer, leaves Proc at -1.
                        If DTOGuia.Descricao_Guia.Length > 14 Then
                            Proc = UtilService.TryGetValue(Of Integer)(Mid(DTOGuia.Descricao_Guia, 14, DTOGuia.Descricao_Guia.Length), -1)
                        End If

                        Dim Nome As String = PessoalService.GetNomePessoalPeloProcesso(Proc)
                        ' These two values only reach the email placeholders; the guia itself
                        ' takes Nome as its employee name, which makes ImprimeMapa039 add its ",
                        ' referente a " separator.
                        NomeFuncionario = Nome
                        CargoIntermedio = ", referente a "

                        ' Default consignee, replaced by the penhora's entity name when non-empty;
                        ' a non-empty penhora NIF likewise replaces NIFGuia.
                        Dim NomeConsignacao As String = "Tribunal da Comarca"
                        If DTOPenhora IsNot Nothing Then
                            If DTOPenhora._NomeEntidade <> "" Then
                                NomeConsignacao = DTOPenhora._NomeEntidade
                            End If

                            If DTOPenhora._NIFEntidade <> "" Then
                                NIFGuia = DTOPenhora._NIFEntidade
                            End If
                        End If

                        GuiaTemp = ImprimeMapa039(NomeConsignacao,
                                                  DTOGuia.Numero_Guia,
                                                  NumConta,
                                                  DTOGuia.Valor_Guia,
                                                  AnoImp,
                                                  MesGuia,
                                                  Nome,
                                                  UserHelper.EscolaNomeTipoOrgaoAdministrativo,
                                                  UserHelper.EscolaNomeDoAdministrativo,
                                                  ImpWord,
                                                  DataGuiaEntrega,
                                                  NIFGuia)
                    ElseIf DTOGuia.Tipo_Desconto = 80 Then
                        ' Type 80 passes the listing rows, so the numeric amount on its guia is
                        ' the sum of their Importancia column, while the amount in words still
                        ' comes from Valor_Guia.
                        GuiaTemp = ImprimeMapa039_MultiMoeda(DT,
                                                            DTODesc.Desconto,
                                                            DTOGuia.Numero_Guia,
                                                            DTODesc.NumConta,
                                                            DTOGuia.Valor_Guia,
                                                            AnoImp,
                                                            MesGuia,
                                                            CargoIntermedio,
                                                            UserHelper.EscolaNomeTipoOrgaoAdministrativo,
                                                            UserHelper.EscolaNomeDoAdministrativo,
                                                            ImpWord,
                                                            DataGuiaEntrega,
                                                            NIFGuia)
                        ' Manual guias get no generated listing; only the guia is built.
                        If Not DTOGuia.Registo_Manual Then
                            MapaTemp36 = ImprimeMapa36(DTODesc.Desconto,
                                                         AnoImp,
                                                       MesGuia,
                                                         DT,
                                                         ImpWord,
                                                         ListagensSeparadas)
                        End If
                    Else
                        ' Every other non-IRS type gets a standard guia and, for guias that are
                        ' not manual, the PE036 listing.
                        GuiaTemp = ImprimeMapa039(DTODesc.Desconto,
                                                  DTOGuia.Numero_Guia,
                                                  NumConta,
                                                  DTOGuia.Valor_Guia,
                                                  AnoImp,
                                                  MesGuia,
                                                  CargoIntermedio,
                                                  UserHelper.EscolaNomeTipoOrgaoAdministrativo,
                                                  UserHelper.EscolaNomeDoAdministrativo,
                                                  ImpWord,
                                                  DataGuiaEntrega,
                                                  NIFGuia)
                        If Not DTOGuia.Registo_Manual Then
                            MapaTemp36 = ImprimeMapa36(DTODesc.Desconto,
                                                         AnoImp,
                                                         MesGuia,
                                                         DT,
                                                         ImpWord,
                                                         ListagensSeparadas)
                        End If
                    End If
                End If

                ' The guia is printed when flagged; in this branch only the listing in MapaTemp36
                ' is ever queued for email.
                If GuiaTemp IsNot Nothing Then
                    If ImprimeGuia Then
                        Mapas.Add(GuiaTemp)
                    End If
                End If

                If MapaTemp36 IsNot Nothing Then
                    If ImprimeGuia Then
                        Mapas.Add(MapaTemp36)
                    End If
                    If EnviarEmail Then
                        _ListaParaEmail.Add(Tuple.Create(DTOGuia, NomeAnexoPDF, DTOGuia._EmailEntidadeGuia, Assunto_EmailGuia, Corpo_EmailGuia.FormatWith(NomeFuncionario, CargoIntermedio), MapaTemp36.AsByteArray))
                    End If
                End If
            End If
        Next

        ' With nothing to print and nothing to email, the user is told, and no download or email
        ' task starts.
        If Mapas.Count = 0 AndAlso _ListaParaEmail.Count = 0 Then
            Cursor = Cursors.Default
            MostraMessageBox("Impressões", "Não existem dados para Imprimir")
            Return
        End If

        If Mapas.Count > 0 Then
            If ImpWord Then
                ' A single Word document is sent as it is; several are zipped, each with a .doc
                ' extension, while PDFs are merged into one file.
                If Mapas.Count = 1 Then
                    SendFile(Mapas(0), "GuiasDescontos.doc", DownloadContentType.Word)
                Else
                    SendFile(Zip.CompressStreamsToByteArray(Mapas, ".doc"), "GuiasDescontos.zip", DownloadContentType.Word)
                End If
            Else
                ' All PDF streams are merged into one file in the order they were added.
                SendFile(JuntarVariosPDFsNumSo(Me, Mapas), "GuiasDescontos.pdf", DownloadContentType.Pdf)
            End If
        End If

        If _ListaParaEmail.Count > 0 Then
            ' The email batch starts only after the download has been sent, and it runs on the
            ' progress-bar task.
            AbreProgressoEmail()
        End If

        Cursor = Cursors.Default

    End Sub

#Region "Progresso Envio Emails"

    ''' <summary>
    ''' Prepares and starts the email batch: clears the previous results, copies every UserHelper
    ''' value that GeraEmails needs into fields, then runs GeraEmails on a new progress bar with
    ''' TerminouEmail as its completion handler.
    ''' </summary>
    Private Sub AbreProgressoEmail()
        _ErroBarraProgresso = ""
        _ResultEmail.Clear()

        ''Adicionado para o i9 ID=4201 ---> Versão:2013.466.0.2256
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP()

        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _EmailSMTP = UserHelper.EmailSMTP
        _EmailLoginSMTP = UserHelper.EmailLoginSMTP
        _EmailPasswSMTP = UserHelper.EmailPasswSMTP
        _EmailPortaSMTP = UserHelper.EmailPortaSMTP
        _EmailSSL = UserHelper.EmailSSL
        _EmailParaVencimentos = UserHelper.EscolaEmailVencimentos
        _EmailNomeAmigavel = UserHelper.EmailNomeAmigavel

        _TipoUtilizadorProgramaNome = UserHelper.TipoUtilizadorProgramaNome
        _TipoIDUtilizadorProgramaPKUtilizador = UserHelper.TipoIDUtilizadorProgramaPKUtilizador
        _TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma
        _TipoIDUtilizadorProgramaPKPessoal = UserHelper.TipoIDUtilizadorProgramaPKPessoal
        ' The caller IP is read from this control's context here, while the request is still at
        ' hand, and stored for the sent-email records.
        _EnderecoIP = UserHelper.GetCallerIp(Me.Context)

        ' The progress bar's name includes the caller IP captured above, so that value must be
        ' read first.
        PBar = New TaskBarEx.FrmProgressBar("Email_Guias_" & _LogUtilizadorIP, True)

        PBar.SetTitle("Enviar Email")

        ' TerminouEmail is handed to the progress bar before the task starts, so it is in place
        ' when GeraEmails ends.
        PBar.Terminou(AddressOf TerminouEmail)

        ' Exceptions that escape RunTask land here; GeraEmails catches errors inside its loop
        ' itself and keeps them in _ResultEmail.
        Try
            PBar.RunTask(AddressOf GeraEmails)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends the queued emails one by one, records every attempt through GravaEmailEnviado whether
    ''' it succeeded or not, and collects failure messages for TerminouEmail. An exception stops the
    ''' loop, so the emails after the failing one are not sent, and the message names the email in
    ''' progress.
    ''' </summary>
    Private Sub GeraEmails()
        Dim Corpo As String = ""

        Dim EmailService As New EMAIL.EmailService
        Dim PessoalService As New PessoalService

        Try
            Dim NumTotalEmails As Integer = _ListaParaEmail.Count
            If PBar IsNot Nothing Then
                ' The range runs from 1 to count+1 while J reports 1 to count, e.g. three emails
                ' give a range of 1 to 4 and reports 1, 2 and 3.
                PBar.SetMinMaxProgressBar(1, NumTotalEmails + 1)
            End If
            Dim J As Integer = 1
            For Each tpl In _ListaParaEmail
                ' Corpo holds the label from Item2, not the body; it names the current email in
                ' the progress text and in errors, including the catch below.
                Corpo = tpl.Item2
                If PBar IsNot Nothing Then
                    PBar.ReportProgress(J, "", "A enviar " & Corpo & "  (" & J & " de " & NumTotalEmails & ")")
                End If
                J += 1

                ' The generated document is always the first attachment and is named
                ' "Guia.pdf", or "Guia.doc" for Word output. Extra attachments come from the guia's _ListaAnexosEmail.
                Dim AnexosEmail = New List(Of DTOAnexoEmail)({New DTOAnexoEmail(0, 0, If(_ImpWord, "Guia.doc", "Guia.pdf"), tpl.Item6)})

                ' Extra attachments, when the guia has a list, follow the generated document in
                ' their stored order.
                If tpl.Item1._ListaAnexosEmail IsNot Nothing Then
                    For Each tplAnexo In tpl.Item1._ListaAnexosEmail
                        AnexosEmail.Add(New DTOAnexoEmail(0, 0, tplAnexo._NomeAnexo, tplAnexo._Anexo))
                    Next
                End If

                ' An empty return means the email went out; any other text is the error, which is
                ' kept for TerminouEmail and saved with the record.
                Dim Erro As String = EmailService.SendEmailComAnexos_V2(_EscolaNomeEscolaImpressao,
                                                                    _EmailSMTP,
                                                                    _EmailLoginSMTP,
                                                                    _EmailPasswSMTP,
                                                                    _EmailPortaSMTP,
                                                                    _EmailSSL,
                                                                    tpl.Item4,
                                                                    _EmailParaVencimentos,
                                                                    tpl.Item3,
                                                                    tpl.Item5,
                                                                     AnexosEmail,
                                                                    _EmailNomeAmigavel,
                                                                    _EmailParaVencimentos,
                                                                    Nothing)

                If Erro <> "" Then
                    _ResultEmail.Add(Corpo & ": " & vbCrLf & Erro)
                End If
                ' The record stores today's date, the label, the success flag, the error text and
                ' the same attachment list that was sent.
                Dim EnviadoSucesso As Boolean = Erro = ""
                Dim EmailEnviado As New DTOEmailEnviado(0,
                                                        _TipoUtilizadorProgramaNome,
                                                        0,
                                                        0,
                                                        0,
                                                        Date.Now.Date,
                                                        _EmailParaVencimentos,
                                                        tpl.Item3,
                                                        tpl.Item4,
                                                        tpl.Item5,
                                                        tpl.Item2,
                                                        EnviadoSucesso,
                                                        Erro,
                                                        AnexosEmail,
                                                        0)

                ' Saved for failed emails too, linked to the guia and to the user and IP captured
                ' before the task.
                PessoalService.GravaEmailEnviado(EmailEnviado, tpl.Item1, _TipoIDUtilizadorProgramaPKUtilizador, _TipoUtilizadorProgramaNome & " (" & _TipoTipoUtilizadorPrograma & ")", _EnderecoIP)
            Next
        Catch ex As Exception
            _ResultEmail.Add(Corpo & ": " & vbCrLf & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Reports the batch outcome in order of priority: an exception from starting the task first,
    ''' then the per-email errors joined by blank lines, and a success message only when there is
    ''' neither.
    ''' </summary>
    Private Sub TerminouEmail()
        If Trim(_ErroBarraProgresso) <> "" Then
            Cursor = Cursors.Default
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            If _ResultEmail Is Nothing Then
                Cursor = Cursors.Default
            Else
                If _ResultEmail.Count > 0 Then
                    OpenPopupErrosProgressBar(String.Join(vbCrLf & vbCrLf, _ResultEmail), "ERROS")    ''Adicionado para o i9 ID=4201 ---> Versão:2013.466.0.2256
                Else
                    Cursor = Cursors.Default
                    MostraMessageBox("Email", "Email(s) enviado(s) com sucesso")
                End If
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Builds the cover letter to the deduction entity. Text values are wrapped in single quotes so
    ''' Crystal Reports reads each formula field as a string literal. Subreport 0 carries the logos
    ''' and the school name, and subreport 1 the school's contact footer tagged with the model code;
    ''' the report is exported as Word or PDF.
    ''' </summary>
    Private Function ImprimeMapa038(ByVal NomeEntidade As String,
                                    ByVal MoradaEntidade As String,
                                    ByVal CPEntidade As String,
                                    ByVal Assunto As String,
                                    ByVal Processo As String,
                                    ByVal Oficio As String,
                                    ByVal Ano As Integer,
                                    ByVal Mes As String,
                                    ByVal Cargo As String,
                                    ByVal NomeDetentorCargo As String,
                                    ImpWord As Boolean) As IO.Stream
        Dim R As IO.Stream = Nothing

        Using Report As New PE038_Oficio_Descontos
            Report.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            Report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            Report.DataDefinition.FormulaFields("EntidadeDescontos").Text = "'" & FazTexto(NomeEntidade) & "'"
            Report.DataDefinition.FormulaFields("Morada").Text = "'" & FazTexto(MoradaEntidade) & "'"
            Report.DataDefinition.FormulaFields("CodigoPostal").Text = "'" & FazTexto(CPEntidade) & "'"

            ' Assunto, Processo, Oficio, Cargo and the period go in without FazTexto, unlike the
            ' names and the address.
            Report.DataDefinition.FormulaFields("Assunto").Text = "'" & Assunto & "'"
            Report.DataDefinition.FormulaFields("Processo").Text = "'" & Processo & "'"
            Report.DataDefinition.FormulaFields("Oficio").Text = "'" & Oficio & "'"

            Report.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            Report.DataDefinition.FormulaFields("Mes").Text = "'" & Mes & "'"

            Report.DataDefinition.FormulaFields("Cargo").Text = "'" & Cargo & "'"
            Report.DataDefinition.FormulaFields("NomeDetentorCargo").Text = "'" & FazTexto(NomeDetentorCargo) & "'"

            Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE038'"
            Report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            If ImpWord Then
                ' The exported stream is kept in R and returned after the Using block has disposed
                ' of the report.
                R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.WordForWindows)
            Else
                R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
            End If
        End Using

        Return R
    End Function

    ''' <summary>
    ''' Builds the payment guia: the amount as a number and in words, account, NIF, entity, and a
    ''' place-and-date line with the delivery date written as day, month name and year.
    ''' </summary>
    Private Function ImprimeMapa039(ByVal NomeEntidade As String,
                                    ByVal NumeroGuia As String,
                                    ByVal NumeroConta As String,
                                    ByVal Importancia As Double,
                                    ByVal Ano As Integer,
                                    ByVal Mes As String,
                                    ByVal NomeFuncionario As String,
                                    ByVal Cargo As String,
                                    ByVal NomeDetentorCargo As String,
                                    ImpWord As Boolean,
                                    ByVal DataGuiaEntrega As Date,
                                    ByVal NIFGuia As String) As IO.Stream

        Dim R As IO.Stream = Nothing
        Dim Quantia As String = GetQuantiaEntregue(Importancia)

        ' E.g. day 7 gives "7 de ", then the month name in words, " de " and the four-digit year.
        Dim DataExtenso As String = DataGuiaEntrega.Day & " de " & DaNomeMes(DataGuiaEntrega.Month, False) & " de " & DataGuiaEntrega.Year

        Using Report As New PE039_Guia_Descontos
            Report.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            Report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            Report.DataDefinition.FormulaFields("Guia").Text = "'" & NumeroGuia & "'"
            ' A blank account prints as a run of spaces instead of an empty field.
            Report.DataDefinition.FormulaFields("NumeroConta").Text = "'" & If(Trim(NumeroConta) = "", "                           ", NumeroConta) & "'"
            ' A numeric formula, so it takes no quotes; a decimal comma in the amount's text
            ' becomes a dot, e.g. 123,45 turns into 123.45.
            Report.DataDefinition.FormulaFields("Importancia").Text = Replace(Importancia, ",", ".") & ""
            Report.DataDefinition.FormulaFields("EntidadeDescontos").Text = "'" & FazTexto(NomeEntidade) & "'"
            Report.DataDefinition.FormulaFields("Quantia Entregue").Text = "'" & Quantia & "'"
            Report.DataDefinition.FormulaFields("Local").Text = "'" & UserHelper.EscolaLocalidadeImpressaoEscola & "'"
            Report.DataDefinition.FormulaFields("Data").Text = "'" & DataExtenso & "'"

            Report.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            Report.DataDefinition.FormulaFields("Mes").Text = "'" & Mes & "'"
            Report.DataDefinition.FormulaFields("NIF").Text = "'" & NIFGuia & "'"

            ' A non-empty employee name is printed after the ", referente a " separator; with no
            ' name, both fields are empty strings.
            If NomeFuncionario = "" Then
                Report.DataDefinition.FormulaFields("NomeFuncionario").Text = "''"
                Report.DataDefinition.FormulaFields("SeparadorDe").Text = "''"
            Else
                Report.DataDefinition.FormulaFields("NomeFuncionario").Text = "'" & FazTexto(NomeFuncionario) & "'"
                Report.DataDefinition.FormulaFields("SeparadorDe").Text = "', referente a '"
            End If

            Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE039'"
            Report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            If ImpWord Then
                R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.WordForWindows)
            Else
                R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
            End If
        End Using

        Return R

    End Function

    ''' <summary>
    ''' Writes an amount in words by splitting its text on SeparadorDecimal. E.g. with a comma
    ''' separator, 150.5 becomes "150,5", the cents part "5" is padded to "50", and the result is
    ''' the words for 150, " euros e ", the words for 50 and " cêntimos ". A whole amount such as
    ''' 150 has one part and yields only the euros text.
    ''' </summary>
    Private Function GetQuantiaEntregue(ByVal Importancia As Double) As String
        Dim Quantia As String = ""
        Dim arr() As String = Split(Importancia, SeparadorDecimal)
        If UBound(arr) = 0 Then
            Quantia = ServicoUtil.PorExtenso2(CType(arr(0), Integer)) & " euros"
        Else
            Quantia = ServicoUtil.PorExtenso2(CType(arr(0), Integer)) & " euros e " & ServicoUtil.PorExtenso2(CType(If(Len(arr(1)) = 1, arr(1) & "0", arr(1)), Integer)) & " cêntimos "
        End If
        Return Quantia
    End Function

    ''' <summary>
    ''' Same layout as ImprimeMapa039, but the numeric amount is the sum of the Importancia column
    ''' of DTFunc when it has rows, with a missing value counted as 0, and the passed Importancia
    ''' otherwise. The amount in words is always built from the passed Importancia.
    ''' </summary>
    Private Function ImprimeMapa039_MultiMoeda(ByVal DTFunc As DataTable,
                                               ByVal NomeEntidade As String,
                                    ByVal NumeroGuia As String,
                                    ByVal NumeroConta As String,
                                    ByVal Importancia As Double,
                                    ByVal Ano As Integer,
                                    ByVal Mes As String,
                                    ByVal NomeFuncionario As String,
                                    ByVal Cargo As String,
                                    ByVal NomeDetentorCargo As String,
                                    ImpWord As Boolean,
                                    ByVal DataGuiaEntrega As Date,
                                    ByVal NIFGuia As String) As IO.Stream
        Dim R As IO.Stream = Nothing

        Dim Quantia As String = GetQuantiaEntregue(Importancia)

        Dim DataExtenso As String = DataGuiaEntrega.Day & " de " & DaNomeMes(DataGuiaEntrega.Month, False) & " de " & DataGuiaEntrega.Year

        Dim ImportanciaT As Double = Importancia
        ' E.g. rows of 10.50 and 4.25 print 14.75, whatever Importancia was passed.
        If DTFunc.Rows.Count > 0 Then
            ImportanciaT = 0
            For Each DR As DataRow In DTFunc.Rows
                ImportanciaT += InovarMais.Core.Extensions.Data.DataRows.Try(Of Double)(DR, "Importancia", 0)
            Next
        End If

        Using Report As New PE039_Guia_Descontos
            Report.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            Report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            Report.DataDefinition.FormulaFields("Guia").Text = "'" & NumeroGuia & "'"
            Report.DataDefinition.FormulaFields("NumeroConta").Text = "'" & If(Trim(NumeroConta) = "", "                           ", NumeroConta) & "'"
            Report.DataDefinition.FormulaFields("Importancia").Text = Replace(ImportanciaT, ",", ".") & ""
            Report.DataDefinition.FormulaFields("EntidadeDescontos").Text = "'" & FazTexto(NomeEntidade) & "'"
            Report.DataDefinition.FormulaFields("Quantia Entregue").Text = "'" & Quantia & "'"
            Report.DataDefinition.FormulaFields("Local").Text = "'" & UserHelper.EscolaLocalidadeImpressaoEscola & "'"
            Report.DataDefinition.FormulaFields("Data").Text = "'" & DataExtenso & "'"

            Report.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            Report.DataDefinition.FormulaFields("Mes").Text = "'" & Mes & "'"
            Report.DataDefinition.FormulaFields("NIF").Text = "'" & NIFGuia & "'"

            If NomeFuncionario = "" Then
                Report.DataDefinition.FormulaFields("NomeFuncionario").Text = "''"
                Report.DataDefinition.FormulaFields("SeparadorDe").Text = "''"
            Else
                Report.DataDefinition.FormulaFields("NomeFuncionario").Text = "'" & FazTexto(NomeFuncionario) & "'"
                Report.DataDefinition.FormulaFields("SeparadorDe").Text = "', referente a '"
            End If

            Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE039'"
            Report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            If ImpWord Then
                R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.WordForWindows)
            Else
                R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
            End If
        End Using

        Return R

    End Function


    ''' <summary>
    ''' Builds the PE036 listing from DT, and ListagensSeparadas picks the separated layout. Both
    ''' layouts are handled as a plain ReportDocument, so they must share the same subreport order
    ''' and formula field names.
    ''' </summary>
    Private Function ImprimeMapa36(ByVal NomeEntidade As String, ByVal Ano As Integer, ByVal Mes As String, ByVal DT As DataTable, ByVal ImpWord As Boolean, ByVal ListagensSeparadas As Boolean) As IO.Stream
        Dim R As IO.Stream = Nothing
        Dim Report As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        If ListagensSeparadas Then
            Report = New PE036_Guia_Descontos_Separado
        Else
            Report = New PE036_Guia_Descontos
        End If

        ' Using on the existing variable still disposes of whichever layout was chosen.
        Using Report
            Report.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            Report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            Report.Database.Tables(0).SetDataSource(DT)

            Report.DataDefinition.FormulaFields("Entidade").Text = "'" & FazTexto(NomeEntidade) & "'"
            Report.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            ' The month name is printed in upper case.
            Report.DataDefinition.FormulaFields("Mes").Text = "'" & UCase(Mes) & "'"

            Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE036'"
            Report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            If ImpWord Then
                R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.WordForWindows)
            Else
                R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
            End If

        End Using
        Return R
    End Function

    ''' <summary>
    ''' Builds the IRS listing with its totals: six columns are summed over all rows, three for type
    ''' A and three for type H, and each total is floored before it is passed to the report.
    ''' </summary>
    Private Function ImprimeMapa36_IRS(ByVal NomeEntidade As String, ByVal Ano As Integer, ByVal Mes As String, ByVal DT As DataTable, ByVal ImpWord As Boolean) As IO.Stream
        Dim R As IO.Stream = Nothing

        Dim SImportancia1 As Double = 0
        Dim SImportancia2 As Double = 0
        Dim SImportancia3 As Double = 0

        Dim SImportanciaH1 As Double = 0
        Dim SImportanciaH2 As Double = 0
        Dim SImportanciaH3 As Double = 0

        ' Every row needs a numeric value in all six columns for CDbl to succeed.
        For Each DR As DataRow In DT.Rows
            SImportancia1 += CDbl(DR("Valor111TipoA"))
            SImportancia2 += CDbl(DR("Valor123TipoA"))
            SImportancia3 += CDbl(DR("Valor242TipoA"))

            SImportanciaH1 += CDbl(DR("Valor111TipoH"))
            SImportanciaH2 += CDbl(DR("Valor123TipoH"))
            SImportanciaH3 += CDbl(DR("Valor242TipoH"))
        Next

        Using Report As New PE036_Guia_Descontos_IRS
            Report.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            Report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            Report.Database.Tables(0).SetDataSource(DT)

            Report.DataDefinition.FormulaFields("Entidade").Text = "'" & FazTexto(NomeEntidade) & "'"
            Report.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            Report.DataDefinition.FormulaFields("Mes").Text = "'" & UCase(Mes) & "'"

            ' Math.Floor drops the cents, e.g. a sum of 1234.56 prints as 1234.
            Report.DataDefinition.FormulaFields("FF111A").Text = Replace(Math.Floor(SImportancia1), ",", ".") & ""
            Report.DataDefinition.FormulaFields("FF123A").Text = Replace(Math.Floor(SImportancia2), ",", ".") & ""
            Report.DataDefinition.FormulaFields("FF242A").Text = Replace(Math.Floor(SImportancia3), ",", ".") & ""

            Report.DataDefinition.FormulaFields("FF111H").Text = Replace(Math.Floor(SImportanciaH1), ",", ".") & ""
            Report.DataDefinition.FormulaFields("FF123H").Text = Replace(Math.Floor(SImportanciaH2), ",", ".") & ""
            Report.DataDefinition.FormulaFields("FF242H").Text = Replace(Math.Floor(SImportanciaH3), ",", ".") & ""

            ' The FF names use the AnoImp and MesImp fields, not the Ano parameter.
            Report.DataDefinition.FormulaFields("NomeFF111").Text = "'FF " & FFService.GetFF_111(AnoImp, "") & "'"
            Report.DataDefinition.FormulaFields("NomeFF123").Text = "'FF " & FFService.GetFF_123(AnoImp, MesImp, "") & "'"
            Report.DataDefinition.FormulaFields("NomeFF242").Text = "'FF " & FFService.GetFF_243(AnoImp, "") & "'"

            Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE036'"
            Report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            If ImpWord Then
                R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.WordForWindows)
            Else
                R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
            End If

        End Using

        Return R
    End Function


    ''' <summary>
    ''' Builds the type 6 deposit form: the amount appears only in words, next to the school's
    ''' depositor code, its full name, the bank label and the account.
    ''' </summary>
    Private Function ImprimeMapa040(ByVal Banco As String, ByVal NumeroGuia As String, ByVal NumeroConta As String, ByVal Importancia As Double, ByVal Ano As Integer, ByVal Mes As String, ByVal Cargo As String, ByVal NomeDetentorCargo As String, ImpWord As Boolean, ByVal DataGuiaEntrega As Date) As IO.Stream

        Dim R As IO.Stream = Nothing

        Dim Quantia As String = ""
        Dim DataExtenso As String = DataGuiaEntrega.Day & " de " & DaNomeMes(DataGuiaEntrega.Month, False) & " de " & DataGuiaEntrega.Year

        ' Same rule as GetQuantiaEntregue: a one-character cents part is padded, e.g. "3" becomes
        ' "30".
        Dim arr() As String = Split(Importancia, SeparadorDecimal)
        If UBound(arr) = 0 Then
            Quantia = ServicoUtil.PorExtenso2(CType(arr(0), Integer)) & " euros"
        Else
            Quantia = ServicoUtil.PorExtenso2(CType(arr(0), Integer)) & " euros e " & ServicoUtil.PorExtenso2(CType(If(Len(arr(1)) = 1, arr(1) & "0", arr(1)), Integer)) & " cêntimos "
        End If

        Using Report As New PE040_Descontos_CPME
            Report.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            Report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            Report.DataDefinition.FormulaFields("Guia").Text = "'" & NumeroGuia & "'"
            ' The depositor code and NomeEscola come from the school profile, not from the
            ' deduction entity.
            Report.DataDefinition.FormulaFields("CodigoServicoDepositante").Text = "'" & UserHelper.EscolaCodigoServicoCPME & "'"
            Report.DataDefinition.FormulaFields("NumConta").Text = "'" & NumeroConta & "'"
            Report.DataDefinition.FormulaFields("Banco").Text = "'" & Banco & "'"
            Report.DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscola) & "'"
            Report.DataDefinition.FormulaFields("Quantia").Text = "'" & Quantia & "'"
            Report.DataDefinition.FormulaFields("Local").Text = "'" & UserHelper.EscolaLocalidadeImpressaoEscola & "'"
            Report.DataDefinition.FormulaFields("Data").Text = "'" & DataExtenso & "'"

            Report.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            Report.DataDefinition.FormulaFields("Mes").Text = "'" & Mes & "'"

            Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE040'"
            Report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            If ImpWord Then
                R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.WordForWindows)
            Else
                R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
            End If

        End Using

        Return R
    End Function

    ''' <summary>
    ''' Builds the type 6 listing from DT, headed by the school's full name and its depositor code.
    ''' </summary>
    Private Function ImprimeMapa41(ByVal NomeEntidade As String, ByVal Ano As Integer, ByVal Mes As String, ByVal DT As DataTable, ImpWord As Boolean) As IO.Stream

        Dim R As IO.Stream = Nothing

        Using Report As New PE041_ReceitaCaixaPrevidencia_MinisterioEducacao
            Report.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            Report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            Report.Database.Tables(0).SetDataSource(DT)
            Report.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            Report.DataDefinition.FormulaFields("Mes").Text = "'" & Mes & "'"
            Report.DataDefinition.FormulaFields("DesignacaoDepositante").Text = "'" & FazTexto(UserHelper.EscolaNomeEscola) & "'"
            Report.DataDefinition.FormulaFields("CodigoDepositante").Text = "'" & UserHelper.EscolaCodigoServicoCPME & "'"

            Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE041'"
            Report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            If ImpWord Then
                R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.WordForWindows)
            Else
                R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
            End If
        End Using

        Return R
    End Function

#Region "Impressão CGA Semestral"


    ''' <summary>
    ''' Builds the type 4 form. Three partial totals from Get_DadosImpressaoGuiaCGA are adjusted so
    ''' they add up to the guia's total, then go to the transfer layout or to the standard one. The
    ''' service list must hold at least three values, read by position.
    ''' </summary>
    Private Function ImprimeMapa093(ByVal Transferencia As Boolean, ByVal TotalGuia As Double, ByVal Ano As Integer, ByVal MesGuia As Integer, ByVal DataGuia As String, ByVal NIB As String, ByVal ImpWord As Boolean, ByVal GuiaManual As Boolean) As IO.Stream
        Dim R As IO.Stream = Nothing

        Dim NomeEntidade As String = UserHelper.EscolaDescricaoCGA
        Dim MoradaEscola As String = UserHelper.EscolaMoradaEscola
        Dim CodigoPostal As String = UserHelper.EscolaCodigoPostalEscola

        Dim NumGuia As String = UserHelper.EscolaNumGuiaCGA
        Dim CodigoServico As String = UserHelper.EscolaCodigoCGA
        Dim CodigoTransferencia As String = UserHelper.EscolaCodigoTransfCGA

        Dim TotalGuiaExtenso As String = ""


        Dim ListVlrsGuiaCGA As List(Of Double) = (New UtilVencimentosCGAService).Get_DadosImpressaoGuiaCGA(UserHelper.IDDaEscola, Ano, MesGuia)
        Dim TotalDesc1 As Double = ListVlrsGuiaCGA(0)
        Dim TotalDesc2 As Double = ListVlrsGuiaCGA(1)


        ''GUIAS DE DESCONTOS MANUAIS, O CALCULO NAS PESSOAIS NÂO REPARTE NA SUA TOTALIDADE PORQUE SÂO 2 MODELOS DIFERENTES.
        ''LOW TECHNOLOGY, MANUAL PORO MANUAL, O PROGRAMA É APENAS UM REGISTO.

        If GuiaManual Then
            ' Manual guias drop the second partial total; the adjustment below moves the
            ' difference onto the first.
            TotalDesc2 = 0
        End If

        Dim TotalDesc3 As Double = ListVlrsGuiaCGA(2)

        '' Na parte descentralizada foi desaparecendo a parte DESC2,
        '' assim como os arredondamentos desalinhados a seu tempo deixaram o programa a cair para grotesco,
        '' sugestiona-se de sempre o acerto para a globalidade, que neste ponto é determinada apenas por estes 3 items.
        ''
        ''   PELO SIM PELO NAO, ACERTAR SEMPRE PARA QUE NAO HAJAM OUTROS DRAMAS DE ACERTOS

        Dim Total093 As Double = GLOBAL_.UtilService.Arredonda(TotalDesc1 + TotalDesc2 + TotalDesc3, 2)
        ' The first partial total absorbs any difference from the guia total. E.g. totals of
        ' 100.00, 20.00 and 5.01 against a guia of 125.00 sum to 125.01, so the first becomes
        ' 99.99. If that leaves it negative, the whole guia total goes on the first and the other
        ' two become 0.
        If Total093 <> TotalGuia Then
            If Total093 > TotalGuia Then
                TotalDesc1 = TotalDesc1 - (Total093 - TotalGuia)
            Else
                TotalDesc1 = TotalDesc1 + (TotalGuia - Total093)
            End If
            If TotalDesc1 < 0 Then
                TotalDesc1 = TotalGuia
                TotalDesc2 = 0
                TotalDesc3 = 0
            End If
        End If

        ' The amount in words follows the same splitting rule as GetQuantiaEntregue.
        Dim arr() As String = Split(TotalGuia, SeparadorDecimal)

        If UBound(arr) = 0 Then
            TotalGuiaExtenso = ServicoUtil.PorExtenso2(CType(arr(0), Integer)) & " euros"
        Else
            TotalGuiaExtenso = ServicoUtil.PorExtenso2(CType(arr(0), Integer)) & " euros e " & ServicoUtil.PorExtenso2(CType(If(Len(arr(1)) = 1, arr(1) & "0", arr(1)), Integer)) & " cêntimos "
        End If

        ' Months above 12 are mapped through GetMesNormalDoMesAdicional before printing; both
        ' layouts pad the month to two digits, e.g. 3 prints as 03.
        Dim LimiteSemestral As Integer = (MesGuia)

        If LimiteSemestral > 12 Then
            LimiteSemestral = UtilVencimentosService.GetMesNormalDoMesAdicional(MesGuia)
        End If

        If Transferencia Then

            Using Report As New PE093_GuiaCGATransf

                ' The transfer reference is printed one character per field, Ref1 to Ref8;
                ' characters past the eighth are skipped, and a shorter code sets only as many
                ' fields as it has characters.
                Dim TamanhoRef As Integer = Len(CodigoTransferencia)
                For P = 1 To TamanhoRef
                    If P <= 8 Then
                        Report.DataDefinition.FormulaFields("Ref" & P).Text = "'" & Mid(CodigoTransferencia, P, 1) & "'"
                    End If
                Next

                Report.DataDefinition.FormulaFields("NIB").Text = "'" & NIB & "'"
                Report.DataDefinition.FormulaFields("Data").Text = "'" & DataGuia & "'"

                ' Valor1 carries the whole guia total, while Total1 to Total3 carry the adjusted
                ' partial totals.
                Report.DataDefinition.FormulaFields("Valor1").Text = Replace(FormatarTexto2CasaDecimais(TotalGuia), ",", ".") & ""

                Report.DataDefinition.FormulaFields("Nome").Text = "'" & FazTexto(NomeEntidade) & "'"

                Report.DataDefinition.FormulaFields("CodServico").Text = "'" & CodigoServico & "'"
                Report.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & " - " & If(LimiteSemestral < 10, "0", "") & LimiteSemestral & "'"

                Report.DataDefinition.FormulaFields("Total1").Text = Replace(FormatarTexto2CasaDecimais(TotalDesc1), ",", ".") & ""

                Report.DataDefinition.FormulaFields("Total2").Text = Replace(FormatarTexto2CasaDecimais(TotalDesc2), ",", ".") & ""

                ' Total3 is passed quoted, as text, unlike Total1 and Total2.
                Report.DataDefinition.FormulaFields("Total3").Text = "'" & FormatarTexto2CasaDecimais(TotalDesc3) & "'"

                If ImpWord Then
                    R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.WordForWindows)
                Else
                    R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
                End If
            End Using

        Else


            Using Report As New PE093_GuiaCGA

                ' The standard layout takes the school's CGA guia number, address and amount in
                ' words; only Total1 and Total2 are passed, although TotalDesc3 took part in the
                ' adjustment.
                Report.DataDefinition.FormulaFields("Guia").Text = "'" & NumGuia & "'"

                Report.DataDefinition.FormulaFields("Total").Text = Replace(FormatarTexto2CasaDecimais(TotalGuia), ",", ".") & ""

                ' Leading spaces are kept in front of the amount in words.
                Report.DataDefinition.FormulaFields("TotalExtenso").Text = "'                " & TotalGuiaExtenso & "'"
                Report.DataDefinition.FormulaFields("Nome").Text = "'" & FazTexto(NomeEntidade) & "'"
                Report.DataDefinition.FormulaFields("Morada").Text = "'" & FazTexto(MoradaEscola) & "'"
                Report.DataDefinition.FormulaFields("CodPostal").Text = "'" & FazTexto(CodigoPostal) & "'"

                Report.DataDefinition.FormulaFields("CodServico").Text = "'" & CodigoServico & "'"
                Report.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
                Report.DataDefinition.FormulaFields("Mes").Text = "'" & If(LimiteSemestral < 10, "0", "") & LimiteSemestral & "'"

                Report.DataDefinition.FormulaFields("Total1").Text = Replace(FormatarTexto2CasaDecimais(TotalDesc1), ",", ".") & ""

                Report.DataDefinition.FormulaFields("Total2").Text = Replace(FormatarTexto2CasaDecimais(TotalDesc2), ",", ".") & ""

                If ImpWord Then
                    R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.WordForWindows)
                Else
                    R = Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
                End If

            End Using

        End If
        Return R
    End Function

#End Region

End Class
