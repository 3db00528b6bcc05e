' Builds one service-time declaration per selected staff member and hands the results to the user
' as a download. A click opens a staff picker, and its PodeImprimir event calls AbreBarra.
' AbreBarra copies school and user data into fields, keeps the distinct staff keys and starts
' ImprimirMapa as a progress-bar task, with MostraResultados registered to run when the task
' finishes. ImprimirMapa writes the RGPD log, renders a Word or PDF stream per person into
' _ListaPDF and stores any exception text in _ErroBarraProgresso. MostraResultados reads that
' shared state to show the error or send the files.
Imports Gizmox.WebGUI.Forms
Imports System.Drawing
Imports Telerik.Reporting.Processing
Imports System.IO
Imports Telerik.Reporting
Imports System.Data
Imports Telerik.Reporting.Drawing
Imports System.Collections.Generic
Imports System.Linq
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarMais.Reporting
Imports i9.Services
Imports InovarServices.Pessoal
Imports System.Web
Imports PE_101
Imports Pessoal.Relatorios.Pessoal
Imports RGPD_UI
Imports InovarServices.Reformas
Imports System.Web.Hosting
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarServices.Vencimentos
Imports MembershipRolesProfiles.RGPD
Imports InovarMais.Core.Web


Public Class PE013
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

    Private sPessoal As New PessoalService()
    Private sPessoalN As New PessoalServiceNew()

    ''' <summary>
    ''' AbreBarra refills these fields from UserHelper on every run, and ImprimirMapa and SaveRGPD
    ''' read only these copies, never UserHelper.
    ''' </summary>
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _LogotipoEscola As Image = Nothing
    Private _EscolaEmailEscola As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaNIFEscola As String = ""
    Private _EscolaLocalidadeImpressaoEscola As String = ""
    Private _EscolaContinente As Boolean = True
    Private _NomeOrgaoGestao As String = ""
    Private _TipoOrgaoGestao As String = ""
    Private _FaxEscola As String = ""
    Private _LogUtilizadorIP As String = ""
    Private _TipoUtilizadorProgramaNome As String = ""
    Private _TipoIDUtilizadorProgramaPKUtilizador As Integer = 0
    Private _TipoIDUtilizadorProgramaPKPessoal As Integer = 0
    Private _LogIPAdress As String = ""

    ''' <summary>
    ''' Distinct staff keys for the current run; its count sets the progress-bar range and the "n de
    ''' N" text.
    ''' </summary>
    Private _ListaFKPessoal As New List(Of Integer)
    ''' <summary>
    ''' One document stream per person, holding Word or PDF bytes according to _ImpWord; cleared by
    ''' AbreBarra and read by MostraResultados.
    ''' </summary>
    Private _ListaPDF As New List(Of IO.Stream)
    Private _ImpWord As Boolean = False

    Private PBar As TaskBarEx.FrmProgressBar
    ''' <summary>
    ''' Empty means success; AbreBarra and ImprimirMapa store exception text here, and
    ''' MostraResultados checks it before anything else.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""

    ''' <summary>
    ''' The long name is the button's tooltip text; SaveRGPD joins it with the short name to label
    ''' the RGPD log entry.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property

    ''' <summary>
    ''' The button caption also serves as the base name of every downloaded file, e.g. caption X
    ''' gives X.pdf, X.docx or X.zip.
    ''' </summary>
    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            ' Fixed True because each declaration shows names and identity document numbers.
            Return True
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Print runs the same path as a user click, so it still opens the staff picker and waits
        ' for a choice.
        Me.cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click
        ' Nothing prints unless the dialog raises PodeImprimir, whose handler AbreBarra receives
        ' the chosen staff and the Word flag.
        Dim frmJEscolherFuncionariosD = New JEscolherFuncionariosD()
        AddHandler frmJEscolherFuncionariosD.PodeImprimir, AddressOf AbreBarra
        frmJEscolherFuncionariosD.PopulateForm(ReportingHelper.Reporting_PK_Pessoal_ListaPessoal, True)
        frmJEscolherFuncionariosD.ShowDialog()
    End Sub

    Private Sub AbreBarra(ByVal ListaPessoal As List(Of DTOListaPessoal), ImpWord As Boolean)
        _ErroBarraProgresso = ""
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _LogotipoEscola = UserHelper.LogotiposRelatoriosPessoal.Logotipo_Escola.ToImage
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        _EscolaNIFEscola = UserHelper.EscolaNIFEscola
        _FaxEscola = UserHelper.EscolaFaxEscola
        _EscolaLocalidadeImpressaoEscola = UserHelper.EscolaLocalidadeImpressaoEscola
        _EscolaContinente = UserHelper.EscolaEscolaContinente
        _NomeOrgaoGestao = UserHelper.EscolaNomePresidente
        _TipoOrgaoGestao = UserHelper.EscolaNomeTipoOrgaoExecutivo
        _TipoUtilizadorProgramaNome = UserHelper.TipoUtilizadorProgramaNome
        _TipoIDUtilizadorProgramaPKUtilizador = UserHelper.TipoIDUtilizadorProgramaPKUtilizador
        _TipoIDUtilizadorProgramaPKPessoal = UserHelper.TipoIDUtilizadorProgramaPKPessoal
        _LogIPAdress = UserHelper.LogIPAdress
        _ImpWord = ImpWord

        ' Duplicates are dropped so each person gets one declaration, e.g. keys 5, 7, 5 give the
        ' list 5, 7.
        _ListaFKPessoal = ListaPessoal.Select(Function(x) x.PK_Pessoal).Distinct.ToList

        ' The list is a field reused across runs; without clearing, documents from an earlier run
        ' would be sent again.
        _ListaPDF.Clear()

        ' The progress bar is keyed by report id plus the user's IP, e.g. "PE013_" followed by
        ' that IP.
        PBar = New TaskBarEx.FrmProgressBar("PE013_" & _LogUtilizadorIP, True)
        PBar.SetTitle("PE013")

        '2. Cria uma ação, apontando para o método MostraResultados
        PBar.Terminou(AddressOf MostraResultados)

        ' This catch only sees errors raised while starting the task; errors inside ImprimirMapa
        ' are caught there and stored in the same field.
        Try
            '3. Executa o método ImprimirMapa
            PBar.RunTask(AddressOf ImprimirMapa)

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        End Try
    End Sub

    Private Sub MostraResultados()

        ' Trim makes a whitespace-only value count as no error.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else

            ' An empty list means no person produced a document, so a message is shown instead of
            ' a download.
            If _ListaPDF.Count > 0 Then

                Me.Cursor = Cursors.WaitCursor

                If _ImpWord Then

                    ' A single Word file is sent as is, and several are zipped, while PDFs of any
                    ' count are merged into one file.
                    If _ListaPDF.Count = 1 Then
                        SendFile(_ListaPDF(0), NomeReduzidoRelatorio & ".docx", InovarMais.Core.Shared.DownloadContentType.Word)
                    Else
                        SendFile(Zip.CompressStreamsToByteArray(_ListaPDF, ".docx"), NomeReduzidoRelatorio & ".zip", InovarMais.Core.Shared.DownloadContentType.Zip)
                    End If

                Else
                    SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), NomeReduzidoRelatorio & ".pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
                End If


                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
                Utils.MostraMessageBox("Impressões", "Não há dados para imprimir")
            End If
        End If

    End Sub

    Private Sub ImprimirMapa()

        Try

            ' Npassos is the number of distinct people, not the number of rows the service
            ' returns.
            Dim Npassos As Integer = _ListaFKPessoal.Count

            If PBar IsNot Nothing Then
                ' The range runs from 1 to Npassos + 1, and n starts at 1, rising after each
                ' report; with 3 people the texts read "(1 de 3)" to "(3 de 3)".
                PBar.SetMinMaxProgressBar(1, Npassos + 1)
            End If

            Dim n As Integer = 1

            Dim DataExtenso = Utils.ConstroiDataExtenso(Date.Now.Date, False)

            '------------------------------------------------------------
            '  FAZER TODA A PARTE DE CONSTRUÇÂO DOS DADOS A PRESENTAR
            '------------------------------------------------------------

            Dim LDados = New InovarServices.Pessoal.ImpressoesServiceNew().ImprimeMapaPE013(_ListaFKPessoal, _EscolaContinente)

            'o Save RGPD tem de vir antes de terem acesso ao PDF
            SaveRGPD(_ListaFKPessoal)

            ' Each tuple holds the person's name, the identity document number, the document's
            ' expiry (possibly empty) and a table of service periods.
            For Each ItemXPessoa As Tuple(Of String, String, String, DataTable) In LDados

                If PBar IsNot Nothing Then
                    PBar.ReportProgress(n, "", ItemXPessoa.Item1 & " (" & n & " de " & Npassos & ")")
                End If

                n += 1

                ' A new Dados per person keeps one declaration's lines and legend out of the next.
                Dim Dados = New Relatorios.Pessoal.DeclaracaoTempoServico.Dados

                Dados.NomeEscola = _EscolaNomeEscolaImpressao
                Dados.DataImpresso = Date.Now.ToShortDateString
                Dados.ImgCabecalho = _LogotipoEscola
                Dados.IDRelatorio = "PE013"
                Dados.EmailEscola = _EscolaEmailEscola
                ' Address and postcode are joined with " - ", e.g. "Rua A" and "1000-001" give
                ' "Rua A - 1000-001".
                Dados.MoradaEscola = _EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola
                Dados.TelefoneEscola = _EscolaTelefoneEscola
                Dados.FaxEscola = _FaxEscola

                Dados.Titulo = "DECLARAÇÃO DE TEMPO DE SERVIÇO PRESTADO"
                Dados.NomeOrgaoGestao = _NomeOrgaoGestao
                Dados.TipoOrgaoGestao = _TipoOrgaoGestao
                Dados.NomeEstabelecimentoEnsino = _EscolaNomeEscolaImpressao

                ' An empty expiry leaves out the whole ", válido até" clause from the sentence
                ' below.
                Dim ValidadeCC As String = ""
                If ItemXPessoa.Item3 <> "" Then
                    ValidadeCC = ", válido até " & ItemXPessoa.Item3
                End If

                Dados.Texto2 = "A pedido do interessado e para os devidos efeitos legais se declara que " & ItemXPessoa.Item1 &
                            ", portador(a) do documento de identificação n.º " & ItemXPessoa.Item2 & ValidadeCC &
                            ", possui o seguinte tempo de serviço:"

                Dados.Texto4 = "Por ser verdade e me ter sido pedida, passo a presente declaração que assino e autentico."

                ' Builds the place-and-date line as locality, day, "de", lowercased month name,
                ' "de", year, from today's date.
                Dados.Texto5 = _EscolaLocalidadeImpressaoEscola & ", " & Date.Now.Day & " de " & Utils.DaNomeMes(Date.Now.Month, False).ToLower & " de " & Date.Now.Year

                'processamento dos dados

                Dim LLinhasDSource As New List(Of Relatorios.Pessoal.DeclaracaoTempoServico.Dados.Linha)

                With ItemXPessoa.Item4

                    ' String columns fall back to an empty string through Try; numeric columns are
                    ' read as Int16 through Try without an explicit default.
                    For Each LinhaADS As DataRow In .Rows

                        Dim Linha = New Relatorios.Pessoal.DeclaracaoTempoServico.Dados.Linha

                        Linha.Ano = LinhaADS.Try(Of String)("Ano", "")
                        Linha.Inicio = LinhaADS.Try(Of String)("Inicio", "")
                        Linha.Fim = LinhaADS.Try(Of String)("Fim", "")
                        Linha.Antiguidade = LinhaADS.Try(Of Int16)("Antiguidade")
                        Linha.Aposentacao = LinhaADS.Try(Of Int16)("Aposentacao")
                        Linha.Progressao = LinhaADS.Try(Of Int16)("Progressao")
                        Linha.Concurso = LinhaADS.Try(Of Int16)("Concurso")
                        Linha.NaoProf = LinhaADS.Try(Of String)("NaoProf", "")
                        Linha.Concedidas = LinhaADS.Try(Of Int16)("Concedidas")
                        Linha.Gozadas = LinhaADS.Try(Of Int16)("Gozadas")
                        Linha.Doenca = LinhaADS.Try(Of Int16)("Doenca")
                        Linha.AssistFam = LinhaADS.Try(Of Int16)("AssistFam")
                        Linha.Injust = LinhaADS.Try(Of Int16)("Injust")
                        Linha.PerdaVenc = LinhaADS.Try(Of Int16)("PerdaVenc")
                        Linha.Observacoes = LinhaADS.Try(Of String)("Observacoes", "")

                        LLinhasDSource.Add(Linha)

                    Next

                    ' The lines are assigned before the legend is built; both come from the same
                    ' table in the With block.
                    Dados.Linhas = LLinhasDSource

                    ' Each absence column with at least one nonzero row adds its code's legend,
                    ' joined by "; ", e.g. only Injust and PerdaVenc nonzero gives "F-3 » Faltas
                    ' Injustificadas; F-4 » Faltas com Perda de Vencimento".
                    Dim TxtLegenda As String = ""

                    'Apurar as legendas das colunas com faltas
                    If .Select("Doenca <> 0").Count > 0 Then
                        TxtLegenda = "F-1 » Doença / Doença com Internamento Hospitalar / Doença - Junta Médica / Doença (Prolongada) / Consultas Médicas e Exames / Tratamento (Ambulatório - Próprio) / Doença Decorrente de Deficiência de Funcionário"
                    End If

                    If .Select("AssistFam <> 0").Count > 0 Then
                        If Trim(TxtLegenda) = "" Then
                            TxtLegenda = "F-2 » Faltas Por Assistênca a Familiares ... "
                        Else
                            TxtLegenda = TxtLegenda & "; F-2 » Faltas Por Assistênca a Familiares ..."
                        End If
                    End If

                    If .Select("Injust <> 0").Count > 0 Then
                        If Trim(TxtLegenda) = "" Then
                            TxtLegenda = "F-3 » Faltas Injustificadas"
                        Else
                            TxtLegenda = TxtLegenda & "; F-3 » Faltas Injustificadas"
                        End If
                    End If

                    If .Select("PerdaVenc <> 0").Count > 0 Then
                        If Trim(TxtLegenda) = "" Then
                            TxtLegenda = "F-4 » Faltas com Perda de Vencimento"
                        Else
                            TxtLegenda = TxtLegenda & "; F-4 » Faltas com Perda de Vencimento"
                        End If
                    End If

                    Dados.Legenda = TxtLegenda

                End With

                'Para finalizar o PDF

                Dim ReportePrin = New Relatorios.Pessoal.DeclaracaoTempoServico.Relatorio(Dados)

                Dim StreamPrin As MemoryStream = Nothing

                ' The format chosen in the picker decides the rendering, and MostraResultados
                ' later packages the streams to match.
                If _ImpWord Then
                    StreamPrin = New MemoryStream(ReportePrin.ToWord2007)
                Else
                    StreamPrin = New MemoryStream(ReportePrin.ToPDF)

                End If

                If StreamPrin IsNot Nothing Then
                    _ListaPDF.Add(StreamPrin)
                End If

            Next

        Catch ex As Exception
            ' Any exception ends the loop; streams already added stay in _ListaPDF, but
            ' MostraResultados then shows only the error.
            _ErroBarraProgresso = ex.ToString()
        End Try

    End Sub

    ''' <summary>
    ''' Writes a single log entry for all the given staff keys, naming the fields Nome, CC, SS and
    ''' CGA, the report label, the caller's IP and user identifiers; ImprimirMapa calls it before
    ''' rendering so the access is logged before any document exists.
    ''' </summary>
    Private Sub SaveRGPD(LFKPessoal As List(Of Integer))

        Dim CamposAvaliar As New List(Of String)(New [String]() {"Nome", "CC", "SS", "CGA"})

        Dim LogIpAdress As String = _LogIPAdress

        ' Entities are looked up from the same distinct key list that drives the report, so the
        ' log covers exactly the people printed.
        Dim ListaEntidadeConsultada As List(Of RGPD_LOG_Entidade) = RGPD_Helper.GetEntidadeConsultada(LFKPessoal)


        Dim ListaDeLogs As New List(Of RGPD_Log)

        Dim NomeMapa = NomeReduzidoRelatorio & "-" & NomeExtensoRelatorio

        ' BuildLog gets the IP and user fields copied in AbreBarra, so the entry records who
        ' started this run.
        ListaDeLogs.Add(RGPD_Helper.BuildLog(LogIpAdress,
                                             NomeMapa,
                                             ListaEntidadeConsultada,
                                             CamposAvaliar,
                                             _TipoUtilizadorProgramaNome,
                                             _TipoIDUtilizadorProgramaPKUtilizador,
                                             _TipoIDUtilizadorProgramaPKPessoal))


        If ListaDeLogs.Any Then
            InovarServices.RGPD_Helper.SaveRGPDLogsAsParallel(ListaDeLogs)
        End If

    End Sub

End Class
