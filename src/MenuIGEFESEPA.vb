' Screen for exporting school payment data as SEPA files for IGEFE, one file per FF entry for a
' chosen year and month. PopulateForm fills the year and month combos; picking a month loads the
' export defaults and its log through CalculaDadosExportacao. BtEnviar_Click validates and asks
' for confirmation, then ExportacaoIGEFE saves the DGT number and code and CallProgressBar gathers
' the bank-file lines and opens a review dialog. When that dialog saves, CheckExportacao starts an
' async task: ProcessaDados generates the files into shared fields, and MostraResultados then
' writes the log rows and shows the report.
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarDiretorHelper
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal
Public Class MenuIGEFESEPA
    Inherits UserControlBase
    Implements IConfigureAccess

#Region "Variáveis Exportação"
    ''' <summary>
    ''' Export data for the selected year and month, loaded when a month is picked. It is reloaded
    ''' and overwritten with the edited fields before sending; while it is Nothing the send button
    ''' does nothing.
    ''' </summary>
    Dim Exportacao As DTOExpIGEFESepa = Nothing
    Dim sIGEFE As New FicheiroSepaIGEFEService

    ''' <summary>
    ''' Full exception text from ProcessaDados; any non-blank value makes MostraResultados show it
    ''' and skip all logging.
    ''' </summary>
    Dim _ErroBarraProgresso As String = ""

    ''' <summary>
    ''' One entry per generated file, as read by MostraResultados: Item1 message, Item2 success
    ''' flag, Item3 FF number, Item4 ZIP name, Item5 ZIP bytes.
    ''' </summary>
    Dim _RelatorioExportacao As New List(Of Tuple(Of String, Boolean, Integer, String, Byte()))

    Dim IdEscola As Integer = 0
    Dim _NifEscola As String = ""
    Dim UtilizadorLog As String = ""
    Dim _VersaoPrograma As String = ""
    Dim NomeFichZIP As String = ""
    Dim IdExportacao As Integer = 0
    Dim AnoSel As Integer
    Dim MesSel As Integer

    Dim DataExp As DateTime
    Dim VersaoSWComRevision As String = ""
    Dim Utilizador As String = ""
    Dim EnderecoIP As String = ""

    ''' <summary>
    ''' Bank-file salary lines keyed by month number, built in CallProgressBar and looked up per FF
    ''' in ProcessaDados.
    ''' </summary>
    Dim _ListaVencimentos As New List(Of Tuple(Of Integer, List(Of DTOLinhaFicheiroBanco)))

    ''' <summary>
    ''' Pairs of (month, FF) from the funds requisition; Item1 is used as the month for bank-file
    ''' lookups.
    ''' </summary>
    Dim _ListaFF As New List(Of Tuple(Of Integer, Integer))

    Dim _CaminhoFicheiroXSD As String = ""

#End Region

#Region "Tripa"
    ''' <summary>
    ''' Grupo and NomeDescritivo are also the keys DefineAcesso uses to find this screen's access
    ''' profile.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Exportação Dados » IGEFE-SEPA"
        End Get
    End Property

#End Region

#Region "Combos"

    Dim sEscola As New DadosEscolaService
    Dim ServicoUtilVenc As New UtilVencimentosService
    Dim sB As New BancosService
    ''' <summary>
    ''' While True, the combo change handlers return at once, so filling or resetting combos in code
    ''' does not trigger loads.
    ''' </summary>
    Dim Inicio As Boolean = True
    ''' <summary>
    ''' Years come from the salary service for the current school; each row uses the year as both ID
    ''' and text.
    ''' </summary>
    Public Sub PreencheComboAnos()
        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()
        Dim Dt As New DataTable
        Dt.Columns.Add("ID", GetType(Integer))
        Dt.Columns.Add("Valor", GetType(String))

        Dim lAnos As List(Of Integer) = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)
        For i As Integer = 0 To lAnos.Count - 1
            Dt.Rows.Add(lAnos(i), lAnos(i))
        Next
        Dt.AcceptChanges()
        Gui.FillCombo(cmbAno, Dt, "Valor", "ID")

        cmbAno.SelectedItem = Nothing
        ' The -1000 Tag stores the last handled value, so the first real selection never matches
        ' it.
        cmbAno.Tag = -1000
    End Sub

    Public Sub PreencheComboMeses()
        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()
        Dim Dt As New DataTable
        Dt.Columns.Add("ID", GetType(Integer))
        Dt.Columns.Add("Valor", GetType(String))
        ' Rows hold month numbers 1 to 12 as IDs, with the month name as display text.
        For m As Integer = 1 To 12
            Dt.Rows.Add(m, Utils.DaNomeMes(m, False))
        Next

        Dt.AcceptChanges()
        Gui.FillCombo(cmbMes, Dt, "Valor", "ID")

        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000

    End Sub
#End Region

#Region "Exportação"

    ''' <summary>
    ''' Loads the export defaults into the text boxes and refreshes the log list. The DGT code comes
    ''' from the school data, and the sequence number comes from the bank service for this year and
    ''' month.
    ''' </summary>
    Private Sub CalculaDadosExportacao(Ano As Integer, Mes As Integer)
        Me.Cursor = Cursors.WaitCursor


        Exportacao = sIGEFE.DaDadosExportacaoIGEFESEPA(UserHelper.IDDaEscola, Ano, Mes)

        txtCodigoEscola_Agrupamento.Text = Exportacao._CodigoEscola
        dtpDiaTransferencia.Value = Exportacao._DataDR
        txtReferenciaEscola.Text = Exportacao._ReferenciaEscola

        txtIban.Text = Exportacao._Iban
        txtSwift.Text = Exportacao._BicSwift

        Dim DadosEscola As DTODadosEscolaInovarPessoal = sEscola.DaDadosEscola(UserHelper.IDDaEscola)
        txtCodigoDGT.Text = DadosEscola.FicheiroDGT_Codigo
        txtNumero.Text = sB.GetNumeroFicheiroDGT(UserHelper.IDDaEscola, Ano, Mes)

        PreencheLOGExportacao()

        ' Users with a read-only profile can view the data but cannot start a send.
        If UserHelper.TipoUtilizadorProgramaConsulta Then
            BtEnviar.Enabled = False
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Adds one log control per entry, each labelled with the selected month and year, for example
    ''' "Março/2023".
    ''' </summary>
    Private Sub PreencheLOGExportacao()
        flpExportacaoLOG.Controls.Clear()

        For Each t In Exportacao._LogExportacao
            Dim ControloExportacaoLog As New MenuIGEFESEPALog
            ControloExportacaoLog.PopulateForm(t, cmbMes.GetItemText(cmbMes.SelectedItem) & "/" & cmbAno.GetItemText(cmbAno.SelectedItem))
            flpExportacaoLOG.Controls.Add(ControloExportacaoLog)
        Next
    End Sub

    Private Sub LimpaRegistos()
        txtCodigoEscola_Agrupamento.Text = ""

        flpExportacaoLOG.Controls.Clear()
    End Sub

    ''' <summary>
    ''' Resets the shared state, then checks that a bank file exists for every distinct month in the
    ''' FF list. If any month is missing, it warns and stops without opening the dialog. Otherwise
    ''' it collects each month's lines and shows them all together for review.
    ''' </summary>
    Private Sub CallProgressBar()

        _ErroBarraProgresso = ""
        _RelatorioExportacao.Clear()
        _ListaVencimentos.Clear()


        IdEscola = UserHelper.IDDaEscola
        UtilizadorLog = UserHelper.LogUtilizadorIP

        AnoSel = cmbAno.GetItemText(cmbAno.SelectedItem)
        MesSel = Convert.ToInt32(cmbMes.SelectedValue)

        DataExp = DateTime.Now
        Dim sRF As New RequisicaoFundosService
        ' Year and month are captured here and read later by the background task.
        _ListaFF = sRF.GetFFsDaRequisicaoFundosComValores(AnoSel, MesSel)

        For Each f In _ListaFF.Select(Function(x) x.Item1).Distinct.ToList
            Dim IDficheiro As Integer = sB.DaIDFicheiroBanco(IdEscola, AnoSel, f)
            If IDficheiro = 0 Then
                Utils.MostraMessageBox("Aviso", "Ainda não gravou o ficheiro para o banco do mês " & Utils.DaNomeMes(f, False) & " (verifique o menu 'Banco')")
                Exit Sub
            End If
            _ListaVencimentos.Add(Tuple.Create(f, sB.DaFicheiroBanco(IdEscola, AnoSel, f, True, New Dictionary(Of String, String), UtilizadorLog).Lista_Vencimentos))
        Next

        Dim Frm As New JIGEFESepaDetails
        Frm.PopulateForm(_ListaVencimentos.SelectMany(Function(x) x.Item2).ToList, False, Nothing,
                         cmbMes.GetItemText(cmbMes.SelectedItem) & " - " & AnoSel)

        ' The export starts only when the dialog raises GravouDados; closing it without saving
        ' does nothing.
        AddHandler Frm.GravouDados, AddressOf CheckExportacao

        Frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' User name, IP and version are read on the UI thread before the async task starts; the
    ''' version looks like "&lt;major.minor&gt; r&lt;revision&gt;".
    ''' </summary>
    Private Sub CheckExportacao()
        Utilizador = Utils.ConstroiNomeUtilizadorParaLOGS
        EnderecoIP = UserHelper.GetCallerIp(Me.Context)


        _VersaoPrograma = Utils.ConstroiVersaoDoPrograma(My.Application.Info.Version.Major, My.Application.Info.Version.Minor, True) & " r" & My.Application.Info.Version.Revision

        MyBase.StartAsyncTask(AddressOf ProcessaDados, AddressOf MostraResultados, 1000, "", Nothing)
    End Sub

    ''' <summary>
    ''' Runs as the background task. It first records the export header to get IdExportacao, then
    ''' generates one file per FF entry, sending it or saving it depending on ckbExportar.
    ''' </summary>
    Private Sub ProcessaDados()

        _ErroBarraProgresso = ""

        Try
            IdExportacao = sIGEFE.GravaExportacaoIGEFESEPA(IdEscola, AnoSel, MesSel,
                                                       Exportacao._CodigoEscola, UtilizadorLog)

            Dim CodigoDGT As String = txtCodigoDGT.Text
            Dim NumeroDGT As String = txtNumero.Text

            For Each iFF In _ListaFF
                Dim Resultado = sIGEFE.GetCaminho_NomeZip_VersaoSoftware_IGEFESepa("",
                                                                                       iFF.Item1, AnoSel, txtCodigoEscola_Agrupamento.Text, _VersaoPrograma, iFF.Item2)

                ' These fields are overwritten on each pass, so after the loop they hold the
                ' values from the last FF entry. MostraResultados logs every entry with that
                ' VersaoSWComRevision.
                NomeFichZIP = Resultado.Item2
                VersaoSWComRevision = Resultado.Item3

                ' Finds the lines for this FF's month. CallProgressBar added one entry per
                ' distinct month, so a match exists whenever it got past its checks.
                Dim ListaVenc = _ListaVencimentos.FirstOrDefault(Function(x) x.Item1 = iFF.Item1).Item2
                _RelatorioExportacao.Add(sIGEFE.GenerateAndSendOrSaveFicheiro_V2(IdEscola, DataExp, VersaoSWComRevision,
                                                                        Exportacao._CodigoEscola, AnoSel,
                                                                        iFF.Item1, _NifEscola, txtReferenciaEscola.Text, txtIban.Text, txtSwift.Text, dtpDiaTransferencia.Value.Date,
                                                                        ListaVenc, {iFF.Item2}.ToList, _CaminhoFicheiroXSD, ckbExportar.Checked,
                                                                        CodigoDGT, NumeroDGT, NomeFichZIP))
            Next

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Marks the task as finished whether or not an exception occurred, so MostraResultados
            ' always runs.
            MyBase.SetAsyncTaskAsFinished()
        End Try


    End Sub

    ''' <summary>
    ''' Runs after the async task. Without an error, it writes one log row per report entry,
    ''' skipping Nothing entries. Non-blank messages are gathered, for example "» FF 12:
    ''' &lt;message&gt;", and shown in a single popup. It then reloads the log from the stored
    ''' export.
    ''' </summary>
    Private Sub MostraResultados()

        If Trim(_ErroBarraProgresso) <> "" Then 'Termina com lançamento de Erro
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim Relatorio As String = ""

        For Each l In _RelatorioExportacao
            If l Is Nothing Then
                Continue For
            End If
            If Trim(l.Item1) <> "" Then
                Relatorio = Relatorio & "» FF " & l.Item3 & ": " & l.Item1 & vbCrLf & vbCrLf
            End If

            GravaExportacaoLOG_TudoOK_V2(IdExportacao, VersaoSWComRevision, ckbExportar.Checked,
                                            l.Item2, Nothing, l.Item1,
                                            l.Item5, l.Item4, Utilizador, EnderecoIP, UtilizadorLog, l.Item3)
        Next

        If Trim(Relatorio) <> "" Then

            Utils.OpenPopupErrosProgressBar(Relatorio, "RELATÓRIO")
        End If


        Exportacao._LogExportacao = sIGEFE.DaLOGExpIGEFESEPA(IdExportacao)
        PreencheLOGExportacao()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Takes the DGT sequence number from the text box, then from the bank service. If both are
    ''' blank it defaults to "0000" plus the month, so month 3 gives "00003" and month 11 gives
    ''' "000011". It saves the number and the DGT code before gathering data.
    ''' </summary>
    Private Sub ExportacaoIGEFE()

        AnoSel = CInt(cmbAno.SelectedValue)
        MesSel = CInt(cmbMes.SelectedValue)

        If Trim(txtNumero.Text) = "" Then
            txtNumero.Text = sB.GetNumeroFicheiroDGT(UserHelper.IDDaEscola, AnoSel, MesSel)
        End If
        If Trim(txtNumero.Text) = "" Then
            'Valor por defeito do número sequencial
            txtNumero.Text = "0000" & MesSel
        End If

        Dim Lista_Numeros_Ficheiros As New List(Of String)
        Lista_Numeros_Ficheiros.Add(txtNumero.Text)
        sB.SaveNumeroFicheiroDGT(UserHelper.IDDaEscola, AnoSel, MesSel, Lista_Numeros_Ficheiros, UserHelper.LogUtilizadorIP)
        sEscola.SaveDadosEscolaFicheiroDGT(UserHelper.IDDaEscola, txtCodigoDGT.Text, UserHelper.LogUtilizadorIP)

        CallProgressBar()
    End Sub

    ''' <summary>
    ''' Reads the ZIP from disk when a path is given. A read failure is swallowed, so the log row is
    ''' saved with no file content.
    ''' </summary>
    Private Sub GravaExportacaoLOG_TudoOK(IDExportacao As Integer, VersaoSoftware As String,
                                          EnviouFicheiro As Boolean, EnvioSucesso As Boolean,
                                                  RelatorioEnvio As Byte(), RelatorioEnvioFicheiro As String,
                                                  CaminhoFicheiroZIP As String,
                                                  NomeFicheiroZIP As String, Utilizador As String, Ip As String, UtilizadorLog As String, FF As String)
        Dim Ficheiro As Byte() = Nothing
        If CaminhoFicheiroZIP <> "" Then
            Try
                Ficheiro = System.IO.File.ReadAllBytes(CaminhoFicheiroZIP)
            Catch ex As Exception

            End Try
        End If

        sIGEFE.GravaExportacaoIGEFESEPALOG(IDExportacao, txtIban.Text, txtSwift.Text, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, VersaoSoftware,
                                  EnviouFicheiro, EnvioSucesso,
                                  RelatorioEnvio, RelatorioEnvioFicheiro, Ficheiro, NomeFicheiroZIP,
                                  Ip, Utilizador, UtilizadorLog, FF)

    End Sub

    ''' <summary>
    ''' Same log write as GravaExportacaoLOG_TudoOK, but it takes the ZIP bytes already held in the
    ''' report entry. IBAN, SWIFT, reference and transfer date are read from the current text boxes.
    ''' </summary>
    Private Sub GravaExportacaoLOG_TudoOK_V2(IDExportacao As Integer, VersaoSoftware As String,
                                          EnviouFicheiro As Boolean, EnvioSucesso As Boolean,
                                                  RelatorioEnvio As Byte(), RelatorioEnvioFicheiro As String,
                                                  ByVal FicheiroZIP As Byte(),
                                                  NomeFicheiroZIP As String, Utilizador As String, Ip As String, UtilizadorLog As String, FF As String)

        sIGEFE.GravaExportacaoIGEFESEPALOG(IDExportacao, txtIban.Text, txtSwift.Text, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, VersaoSoftware,
                                  EnviouFicheiro, EnvioSucesso,
                                  RelatorioEnvio, RelatorioEnvioFicheiro, FicheiroZIP, NomeFicheiroZIP,
                                  Ip, Utilizador, UtilizadorLog, FF)

    End Sub

    ''' <summary>
    ''' The XSD path points to the pain.001.001.03 schema under the web root and is passed to each
    ''' file generation.
    ''' </summary>
    Public Sub PopulateForm()


        Me.Cursor = Cursors.WaitCursor

        Inicio = True
        IdEscola = UserHelper.IDDaEscola
        UtilizadorLog = UserHelper.logutilizadorip
        _NifEscola = UserHelper.EscolaNIFEscola
        _CaminhoFicheiroXSD = "" & Utils.GetPhysicalWebPath(Me) & "SEPA_Util\pain.001.001.03.xsd"

        PreencheComboAnos()
        PreencheComboMeses()

        Inicio = False
        DefineAcesso()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Changing the year clears the loaded data and resets the month with Inicio set, so no load
    ''' happens until a month is picked again.
    ''' </summary>
    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged
        If cmbAno.SelectedItem Is Nothing Or Inicio Then Exit Sub

        ' Repeated change events for the same value are ignored by comparing with the value stored
        ' in Tag.
        If CInt(cmbAno.Tag) = CInt(cmbAno.SelectedValue) Then Exit Sub
        cmbAno.Tag = cmbAno.SelectedValue

        LimpaRegistos()

        Inicio = True
        cmbMes.SelectedValue = -1
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000

        Inicio = False
    End Sub
#End Region

    ''' <summary>
    ''' Loads the export only when both a year and a month are selected and the month differs from
    ''' the last one handled.
    ''' </summary>
    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedValueChanged
        If cmbAno.SelectedItem Is Nothing Or cmbMes.SelectedItem Is Nothing Or Inicio Then Exit Sub

        If CInt(cmbMes.Tag) = CInt(cmbMes.SelectedValue) Then Exit Sub
        cmbMes.Tag = cmbMes.SelectedValue

        CalculaDadosExportacao(cmbAno.SelectedValue, cmbMes.SelectedValue)
    End Sub

#Region "Acessos"
    Private Sub DefineAcesso()
        ' No profile, an Inovar user, or full access leaves BtEnviar as it is; only otherwise does
        ' its visibility follow PCriar.
        Dim CK As configuracaodeAcesso = UserHelper.lPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo And x.DescSubMenu = NomeDescritivo)
        If CK Is Nothing Then
            ' n existe acesso, sai
            Exit Sub
        End If
        If UserHelper.TipoUtilizadorProgramaInovar() Then
            ' se for utilizador do Inovar... so tem regras no seu codigo.
            Exit Sub
        End If
        If CK.AcessoTotal Then
            'se tem acesso total, sai, n é preciso fazer + nada
            Exit Sub
        End If
        BtEnviar.Visible = CK.PCriar
        Return
    End Sub
#End Region

    ''' <summary>
    ''' Builds all validation messages before showing any of them, each on its own line. The
    ''' transfer date must not be a Saturday, a Sunday or a holiday of its year.
    ''' </summary>
    Private Sub BtEnviar_Click(sender As Object, e As EventArgs) Handles BtEnviar.Click

        If Exportacao Is Nothing Then
            Exit Sub
        End If

        Dim ErroStr As String = ""

        Dim sTabelas As New TabelasGeraisService

        If cmbAno.SelectedItem Is Nothing Then
            ErroStr = "Ano inválido"
        End If
        If cmbMes.SelectedItem Is Nothing Then
            ErroStr = ErroStr & vbCrLf & "Mês inválido"
        End If
        If Trim(txtCodigoEscola_Agrupamento.Text) = "" Or txtCodigoEscola_Agrupamento.Text = "0" Then
            ErroStr = ErroStr & vbCrLf & "Código de Escola/Agrupamento inválido"
        End If
        Dim DataTrans As DateTime = dtpDiaTransferencia.Value.Date

        If DataTrans.DayOfWeek = DayOfWeek.Sunday OrElse
                DataTrans.DayOfWeek = DayOfWeek.Saturday OrElse
                sTabelas.CheckFeriado(DataTrans, DataTrans.Year) Then 'verifica sabados e domingos e feriados

            ErroStr = ErroStr & vbCrLf & "Data para transferência inválida"
        End If

        If Trim(ErroStr) <> "" Then 'Termina com lançamento de Erro
            Utils.MostraMessageBox("Exportação", ErroStr)
            Exit Sub
        End If

        ' vamos obter Exportação base, para manter valores que podem ter sido alterados por forum
        Exportacao = sIGEFE.DaDadosExportacaoIGEFESEPA(UserHelper.IDDaEscola, cmbAno.SelectedValue, cmbMes.SelectedValue)

        ' Values edited on screen replace the freshly loaded ones, so the export uses what the
        ' user sees.
        Exportacao._CodigoEscola = txtCodigoEscola_Agrupamento.Text
        Exportacao._DataDR = dtpDiaTransferencia.Value.Date
        Exportacao._ReferenciaEscola = txtReferenciaEscola.Text
        Exportacao._Iban = txtIban.Text
        Exportacao._BicSwift = txtSwift.Text

        Dim msg As String = "Gerar e Gravar Ficheiro SEPA para o IGEFE"
        If ckbExportar.Checked Then
            msg = "Gerar e Enviar Ficheiro SEPA para o IGEFE"
        End If

        Dim frm As New MyYesOrNoMessageBox With {.TituloMensagem = "Exportação IGEFE",
                                                 .ConteudoMensagem = msg}
        ' The export continues only through the Yes button; choosing No leaves everything
        ' unchanged.
        AddHandler frm.BotaoSimClicked, AddressOf ExportacaoIGEFE
        frm.ShowDialog()

    End Sub

End Class
