' Produces yearly income-tax withholding statements for staff and returns them as PDF or Word
' documents. Each key and table returned by ImpressoesService is rendered by a Crystal Reports
' layout in ImprimeP031. In the interactive path, cmdReport_Click opens a picker whose
' PodeImprimir event runs PreparaValores. PreparaValores copies school and user data into fields
' and starts a progress-bar task that runs the parameterless GeraMapa. When that task finishes,
' MostraResultados sends the file or shows the errors. The public GeraMapa overload fills the same
' fields from its arguments for a single staff key and returns merged PDF bytes directly, so the
' fields must be set before ImprimeP031 runs.
Imports Gizmox.WebGUI.Forms
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports InovarServices
Imports MembershipRolesProfiles.RGPD
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Public Class PE31
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

#Region "Relatórios"

    ''' <summary>
    ''' The long report name is read from the button's tooltip and the short name from its caption;
    ''' SaveRGPD joins both to form the log reason.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return cmdReport.Text
        End Get
    End Property

    ''' <summary>
    ''' Returns True unconditionally, whatever the selection.
    ''' </summary>
    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return True
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Runs the same flow as a user click, including the picker dialog.
        Me.cmdReport.PerformClick()
    End Sub

#End Region

    ''' <summary>
    ''' The fields below are shared state: PreparaValores or the public GeraMapa fill them, and the
    ''' progress task and ImprimeP031 read them.
    ''' </summary>
    Dim ServicoImp As New InovarServices.Pessoal.ImpressoesService
    ''' <summary>
    ''' An empty string means no error; MostraResultados trims it and compares it with "".
    ''' </summary>
    Dim _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' Holds one exported stream per data table. It is recreated at the start of each run so that
    ''' documents from an earlier run are not sent again.
    ''' </summary>
    Dim _ListaPDF As New List(Of Stream)
    Dim _IDDaEscola As Integer = 0
    Dim _NomeImpressaoEscola As String = ""
    Dim _MoradaEscola As String = ""
    Dim _CodPostalEscola As String = ""
    Dim _TelefoneEscola As String = ""
    Dim _FaxEscola As String = ""
    Dim _EmailEscola As String = ""
    Dim _Logotipos As New DataTable
    Dim _NIFEscola As String = ""
    Dim _NomeEscola As String = ""
    Dim _ListaPKPessoal As New List(Of Integer)
    ''' <summary>
    ''' Zero means the year is not set; the parameterless GeraMapa then uses
    ''' UserHelper.AnoCivilPrograma.
    ''' </summary>
    Dim _Ano As Integer = 0
    Dim _ImpWord As Boolean = False
    Dim _Dividir_A3_A4 As Boolean = False
    Dim _ImpressaoGlobal As Boolean = False
    Dim _LogIP As String = ""
    Dim _TipoUtilizadorProgramaNome As String = ""
    Dim _TipoIDUtilizadorProgramaPKUtilizador As Integer = 0
    Dim _TipoIDUtilizadorProgramaPKPessoal As Integer = 0
    Dim _LogUtilizadorIP As String = ""
    Dim PBar As TaskBarEx.FrmProgressBar

    Private Sub cmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        ' Users for whom TipoUtilizadorProgramaInovar_Base is true get a message and nothing is
        ' gathered or logged.
        If UserHelper.TipoUtilizadorProgramaInovar_Base Then
            Utils.MostraMessageBox("Impressões", "RGPD - Dados Pessoais")
            Exit Sub
        End If


        Dim PKPessoal As Integer = ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVenc

        Dim Escolher As New EscolherFuncionariosAno
        Escolher.listaPKsPessoal = ReportingHelper.Reporting_ListaPKPessoal_MenuVencAbonos
        Escolher.idFuncionario = PKPessoal
        ' The rest of the flow starts only when the dialog raises PodeImprimir; until then no
        ' field is changed.
        AddHandler Escolher.PodeImprimir, AddressOf PreparaValores
        Escolher.PopulateForm(True, True, True, False, False)
        Escolher.ShowDialog()

    End Sub

    Private Sub PreparaValores(ByVal L As List(Of Integer), ByVal Ano As Integer, _
                               ByVal ImpWord As Boolean, ByVal DividirA3A4 As Boolean, _
                               ByVal ImpressaoRetencaoGlobal As Boolean, _
                               ByVal AnoLetivo As Integer, ByVal PorAnoLetivo As Boolean)

        ' UserHelper is read here, before the task starts. Apart from the year fallback, GeraMapa
        ' and ImprimeP031 read only these fields. AnoLetivo and PorAnoLetivo are not used.
        _IDDaEscola = UserHelper.IDDaEscola
        _Ano = Ano
        _ListaPKPessoal = L

        _NomeImpressaoEscola = UserHelper.EscolaNomeEscolaImpressao
        _MoradaEscola = UserHelper.EscolaMoradaEscola
        _CodPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _TelefoneEscola = UserHelper.EscolaTelefoneEscola
        _FaxEscola = UserHelper.EscolaFaxEscola
        _EmailEscola = UserHelper.EscolaEmailEscola
        _Logotipos = UserHelper.LogotiposRelatoriosDataTable
        _NIFEscola = UserHelper.EscolaNIFEscola
        _NomeEscola = UserHelper.EscolaNomeEscola

        _ImpWord = ImpWord
        _Dividir_A3_A4 = DividirA3A4
        _ImpressaoGlobal = ImpressaoRetencaoGlobal

        _LogIP = UserHelper.LogIPAdress
        _TipoUtilizadorProgramaNome = UserHelper.TipoUtilizadorProgramaNome
        _TipoIDUtilizadorProgramaPKUtilizador = UserHelper.TipoIDUtilizadorProgramaPKUtilizador
        _TipoIDUtilizadorProgramaPKPessoal = UserHelper.TipoIDUtilizadorProgramaPKPessoal
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP

        ' Resetting both the list and the error text stops results or errors from a previous run
        ' from reaching MostraResultados.
        _ListaPDF = New List(Of Stream)
        _ErroBarraProgresso = ""

        Call AbreProgress()

    End Sub

    Private Sub AbreProgress()

        PBar = New TaskBarEx.FrmProgressBar("PRINT_PE031" & _LogUtilizadorIP, True)
        PBar.SetTitle("PE031")
        ' MostraResultados is registered as the completion callback before RunTask starts
        ' GeraMapa. The Catch below records only exceptions that escape RunTask; GeraMapa catches
        ' its own.
        PBar.Terminou(AddressOf MostraResultados)

        Try
            PBar.RunTask(AddressOf GeraMapa)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites the shared fields from its arguments and builds the documents for one staff key.
    ''' It does not call SaveRGPD or use the progress bar. _ImpWord is not assigned here, so the
    ''' export format follows the field's current value (False on a new instance).
    ''' </summary>
    Public Function GeraMapa(ByVal IDEscola As Integer, ByVal Ano As Integer, _
                             ByVal PKPessoal As Integer, ByVal NomeImpressao As String, _
                             ByVal MoradaEscola As String, ByVal CodigoPostalEscola As String, _
                             ByVal Telefone As String, ByVal Fax As String, _
                             ByVal Email As String, ByVal NIF As String, _
                             ByVal NomeEscola As String, ByVal Logotipos As DataTable, _
                             ByVal ComValoresGlobais As Boolean, ByVal LogIP As String, _
                             ByVal SeparaA3A4 As Boolean) As Byte()

        _IDDaEscola = IDEscola
        _Ano = Ano

        _ListaPKPessoal = New List(Of Integer)
        _ListaPKPessoal.Add(PKPessoal)

        _NomeImpressaoEscola = NomeImpressao
        _MoradaEscola = MoradaEscola
        _CodPostalEscola = CodigoPostalEscola
        _TelefoneEscola = Telefone
        _FaxEscola = Fax
        _EmailEscola = Email

        _Logotipos = Logotipos
        _NIFEscola = NIF
        _NomeEscola = NomeEscola

        _ImpressaoGlobal = ComValoresGlobais
        _LogIP = LogIP

        _Dividir_A3_A4 = SeparaA3A4
        _ListaPDF = New List(Of Stream)

        Dim Dic As New Dictionary(Of String, List(Of DataTable))

        ' The 2013 threshold chooses the service method, and the fourth argument is True from
        ' 2014. For example, 2013 calls ImprimirMapa031_Novo with False, 2015 calls it with True,
        ' and 2012 calls ImprimirMapa031. ImprimeP031 uses the same 2013 threshold to choose the
        ' layout.
        If _Ano >= 2013 Then
            Dic = ServicoImp.ImprimirMapa031_Novo(_IDDaEscola, _Ano, _ListaPKPessoal, _Ano >= 2014, _Dividir_A3_A4, _ImpressaoGlobal)
        Else
            Dic = ServicoImp.ImprimirMapa031(_IDDaEscola, _Ano, _ListaPKPessoal)
        End If

        For Each Keys As String In Dic.Keys
            Dim S As Stream = Nothing
            ' Each key is split on "#" and parts 1 to 3 are the holder's name, NIF and address.
            ' For example, "k#N#F#M" gives Nome "N", NIF "F" and Morada "M". A key with fewer than
            ' four parts throws IndexOutOfRangeException.
            Dim separador() As String = Split(Keys, "#")

            Dim NomeTitular As String = separador(1)
            Dim NIFTitular As String = separador(2)
            Dim Morada As String = separador(3)

            ' Each table under a key becomes its own document, so one holder can add several
            ' streams.
            For Each Tabela As DataTable In Dic(Keys)
                S = ImprimeP031(_Ano, NomeTitular, NIFTitular, Morada, Tabela)
                If S IsNot Nothing Then _ListaPDF.Add(S)
            Next
        Next

        Return Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF)

    End Function

    Private Sub SaveRGPD(ByVal LFKPessoal As List(Of Integer))
        ' One log entry covers every selected key and records the Nome, NIF and Morada fields as
        ' consulted.
        Dim camposAlterados As List(Of String) = (New String() {"Nome", "NIF", "Morada"}).ToList
        Dim logIP As String = _LogIP
        Dim listaEntidade As List(Of RGPD_LOG_Entidade) = RGPD_Helper.GetEntidadeConsultada(LFKPessoal)
        Dim logs As New List(Of RGPD_Log)

        Dim Motivo As String = NomeReduzidoRelatorio & "-" & NomeExtensoRelatorio
        logs.Add(RGPD_Helper.BuildLog(logIP, Motivo, listaEntidade, camposAlterados, _TipoUtilizadorProgramaNome, _TipoIDUtilizadorProgramaPKUtilizador, _TipoIDUtilizadorProgramaPKPessoal))

        If logs.Any Then InovarServices.RGPD_Helper.SaveRGPDLogsAsParallel(logs)
    End Sub

    Private Sub GeraMapa()
        Try

            ' Applies only to the interactive path, where PreparaValores receives the year from
            ' the dialog.
            If _Ano = 0 Then _Ano = UserHelper.AnoCivilPrograma

            Dim Dic As New Dictionary(Of String, List(Of DataTable))

            ' The consultation is logged before the data is fetched, so it is recorded even if the
            ' fetch throws or returns no keys.
            Call SaveRGPD(_ListaPKPessoal)

            If _Ano >= 2013 Then
                Dic = ServicoImp.ImprimirMapa031_Novo(_IDDaEscola, _Ano, _ListaPKPessoal, _Ano >= 2014, _Dividir_A3_A4, _ImpressaoGlobal)
            Else
                Dic = ServicoImp.ImprimirMapa031(_IDDaEscola, _Ano, _ListaPKPessoal)
            End If

            ' The range is 1 to keys+1 and Passo is reported before it is incremented. With 3 keys
            ' the bar receives 1, 2 and 3, labelled "(1 de 3)" to "(3 de 3)".
            If PBar IsNot Nothing Then PBar.SetMinMaxProgressBar(1, Dic.Keys.Count + 1)
            Dim Passo As Integer = 1

            For Each Keys As String In Dic.Keys
                Dim S As Stream = Nothing
                Dim separador() As String = Split(Keys, "#")

                Dim NomeTitular As String = separador(1)
                Dim NIFTitular As String = separador(2)
                Dim Morada As String = separador(3)
                If PBar IsNot Nothing Then PBar.ReportProgress(Passo, "", NIFTitular & " - " & NomeTitular & " (" & Passo & " de " & Dic.Keys.Count & ")")
                Passo += 1

                For Each Tabela As DataTable In Dic(Keys)
                    S = ImprimeP031(_Ano, NomeTitular, NIFTitular, Morada, Tabela)
                    If S IsNot Nothing Then _ListaPDF.Add(S)
                Next
            Next

        Catch ex As Exception
            ' The exception is kept as text instead of being rethrown. MostraResultados then shows
            ' the error popup, and the streams already collected are not sent.
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub MostraResultados()

        ' Checks run in order: error text first, then an empty list, then the format. In Word mode
        ' one stream is sent as a .doc file and several are compressed into a zip sent with the
        ' Word content type. In PDF mode all streams are merged into one file.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else

            If _ListaPDF.Count > 0 Then
                If _ImpWord Then
                    If _ListaPDF.Count = 1 Then
                        SendFile(_ListaPDF(0), "IRSRetencaoNaFonte.doc", InovarMais.Core.[Shared].DownloadContentType.Word)
                    Else
                        SendFile(InovarServices.Zip.CompressStreamsToByteArray(_ListaPDF, ".doc"), "IRSRetencaoNaFonte.zip", InovarMais.Core.[Shared].DownloadContentType.Word)
                    End If
                Else
                    SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), "IRSRetencaoNaFonte.pdf", InovarMais.Core.[Shared].DownloadContentType.PDF)
                End If
            Else
                Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns one exported stream built from a single data table, using the school fields set by
    ''' the caller.
    ''' </summary>
    Private Function ImprimeP031(ByVal Ano As Integer, ByVal Nome As String, ByVal NIF As String, ByVal Morada As String, ByVal DTAno As DataTable) As Stream

        Dim S As Stream = Nothing
        Dim CR As ReportDocument = Nothing

        ' From 2013 on, _ImpressaoGlobal chooses between the global layout and the per-category
        ' layout; earlier years use the old layout.
        If Ano >= 2013 Then
            If _ImpressaoGlobal Then
                CR = New PE031_IRS_RetencaoNaFonte_Global
            Else
                CR = New PE031_IRS_RetencaoNaFonte_Novo
            End If
        Else
            CR = New PE031_IRS_RetencaoNaFonte
        End If

        ' Using disposes the report after export, while the exported stream S is returned to the
        ' caller.
        Using CR

            ' Subreports are addressed by position: index 0 receives the logos and the school
            ' print name, and index 1 receives the footer contact data.
            CR.Subreports.Item(0).Database.Tables(0).SetDataSource(_Logotipos)
            ' Text values are wrapped in single quotes to become formula string literals and pass
            ' through Utils.FazTexto first. NIF_TitularRendimentos is quoted without it.
            CR.Subreports.Item(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_NomeImpressaoEscola) & "'"

            CR.Database.Tables(0).SetDataSource(DTAno)

            CR.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            CR.DataDefinition.FormulaFields("NIF_EntidadePagadora").Text = "'" & Utils.FazTexto(_NIFEscola) & "'"
            CR.DataDefinition.FormulaFields("Nome_EntidadePagadora").Text = "'" & Utils.FazTexto(_NomeEscola) & "'"
            ' Line breaks in addresses are replaced by spaces before the literal is built.
            CR.DataDefinition.FormulaFields("MoradaEntidadePagadora").Text = "'" & Utils.FazTexto(Replace(_MoradaEscola, vbCrLf, " ")) & " - " & Utils.FazTexto(_CodPostalEscola) & "'"
            CR.DataDefinition.FormulaFields("NIF_TitularRendimentos").Text = "'" & NIF & "'"
            CR.DataDefinition.FormulaFields("Nome_TitularRendimentos").Text = "'" & Utils.FazTexto(Nome) & "'"
            CR.DataDefinition.FormulaFields("MoradaTitularRendimentos").Text = "'" & Utils.FazTexto(Replace(Morada, vbCrLf, " ")) & "'"

            ' Tests the field _Ano rather than the parameter Ano; both callers pass the same year.
            If _Ano >= 2013 Then

                Dim TemPensoes As Boolean = False

                If DTAno.Rows.Count > 0 Then
                    ' Totals come from the first row only and are left unquoted, so they act as
                    ' numbers. Commas become dots, so 1234,56 becomes 1234.56.
                    CR.DataDefinition.FormulaFields("AnosAnterioresH").Text = Replace(DTAno.Rows(0)("TAnosAnterioresH"), ",", ".") & String.Empty
                    CR.DataDefinition.FormulaFields("TributavelH").Text = Replace(DTAno.Rows(0)("TTributavelH"), ",", ".") & String.Empty
                    CR.DataDefinition.FormulaFields("IRSH").Text = Replace(DTAno.Rows(0)("TIRSH"), ",", ".") & String.Empty
                    CR.DataDefinition.FormulaFields("IRSExtraH").Text = Replace(DTAno.Rows(0)("TIRSExtraH"), ",", ".") & String.Empty
                    CR.DataDefinition.FormulaFields("ContribuicoesH").Text = Replace(DTAno.Rows(0)("TContribuicoesH"), ",", ".") & String.Empty
                    CR.DataDefinition.FormulaFields("Sindicatos").Text = Replace(DTAno.Rows(0)("TSindicatosH"), ",", ".") & String.Empty
                    ' CategoriaH is set only for the non-global layout.
                    If _ImpressaoGlobal = False Then CR.DataDefinition.FormulaFields("CategoriaH").Text = "'" & CStr(DTAno.Rows(0)("CategoriaH")) & "'"
                    ' With no rows, TemPensoes stays False, so EscondeRendimentosH gets the text
                    ' "True".
                    TemPensoes = DTAno.Rows(0)("TemPensoes")
                End If

                ' With no rows the category is empty, so neither case below matches.
                Dim Cat As String = If(DTAno.Rows.Count > 0, CStr(DTAno.Rows(0)("Categoria")), "")

                CR.DataDefinition.FormulaFields("EscondeRendimentosH").Text = ((Not TemPensoes) & String.Empty)
                CR.DataDefinition.FormulaFields("Categoria").Text = "'" & Cat & "'"

                If _ImpressaoGlobal = False Then
                    ' Select Case True takes the first case that holds. For example, "A12" gives
                    ' ISENTO and "A21" gives NÃO SUJEITO. Other categories, such as "A1", leave
                    ' ColunaTributavel at the report's own value.
                    Select Case True
                        Case Cat = "A11" Or Cat = "A12" Or Cat = "A13" Or Cat = "A14" Or Cat = "A15" Or Cat = "A16" Or Cat = "A17" Or Cat = "A18" Or Cat = "A19"
                            CR.DataDefinition.FormulaFields("ColunaTributavel").Text = "'ISENTO'"
                        Case Cat = "A5" Or Cat = "A20" Or Cat = "A21" Or Cat = "A22" Or Cat = "A23"
                            CR.DataDefinition.FormulaFields("ColunaTributavel").Text = "'NÃO SUJEITO'"
                    End Select
                End If

            End If

            CR.Subreports.Item(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE031'"
            CR.Subreports.Item(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_MoradaEscola) & " - " & Utils.FazTexto(_CodPostalEscola) & "'"
            CR.Subreports.Item(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(_TelefoneEscola) & "'"
            CR.Subreports.Item(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(_FaxEscola) & "'"
            CR.Subreports.Item(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(_EmailEscola) & "'"

            ' The format chosen here must match how MostraResultados packages the streams: Word
            ' streams become .doc files or a zip, and PDF streams are merged into one file.
            If _ImpWord Then
                S = CR.ExportToStream(ExportFormatType.WordForWindows)
            Else
                S = CR.ExportToStream(ExportFormatType.PortableDocFormat)
            End If


        End Using

        Return S

    End Function

End Class
