' Runs a staff IRS withholding report: a click opens a staff-picker dialog, and its
' PodeImprimirIRS event hands the chosen staff keys to PreparaValores. PreparaValores copies
' school and user data into fields and starts a progress-bar task. That task, GeraMapa, writes an
' RGPD consultation log, fetches one data set per staff member and renders each through a Crystal
' report into a stream. When the task ends, MostraResultados sends one Word file, a zip of Word
' files or one merged PDF, or shows the error text collected in _ErroBarraProgresso.
Imports System.IO
Imports SubSonic.Sugar
Imports Gizmox.WebGUI.Forms
Imports TaskBarEx
Imports System.Data.SqlClient
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports CrystalDecisions.CrystalReports.Engine

Public Class PE31b
    Implements IAmReportButton

#Region "IAmReportButton"


    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The tooltip text of cmdReport is the long report name; SaveRGPD joins it with the
            ' short name to build the log title.
            Return ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD() As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            ' Always True, so this report is flagged as handling personal data.
            Return True
        End Get
    End Property


    Public Sub Print() Implements IAmReportButton.Print
        ' Goes through the same path as a user click, including the base-user check and the picker
        ' dialog.
        Me.cmdReport.PerformClick()
    End Sub

#End Region

#Region "Declarações"

    ''' <summary>
    ''' Holds exception text from the task; when it is not blank, MostraResultados shows errors
    ''' instead of sending files. PreparaValores clears it before each run.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' One exported stream per staff member, in the order of the map keys; each is Word or PDF
    ''' depending on _ImpWord.
    ''' </summary>
    Private _ListaPDF As New List(Of System.IO.Stream)
    Private _IDDaEscola As Int32 = 0
    Private _NomeImpressaoEscola As String = ""
    Private _MoradaEscola As String = ""
    Private _CodPostalEscola As String = ""
    Private _TelefoneEscola As String = ""
    Private _FaxEscola As String = ""
    Private _EmailEscola As String = ""
    Private _Logotipos As New DataTable
    Private _NIFEscola As String = ""
    Private _NomeEscola As String = ""
    Private _ListaPKPessoal As New List(Of Int32)
    ''' <summary>
    ''' Zero means no year is set; PreparaValores and GeraMapa then fall back to the program's civil
    ''' year.
    ''' </summary>
    Private _Ano As Integer = 0
    Private _ImpWord As Boolean = False

    Private _LogIP As String = ""
    Private _TipoUtilizadorProgramaNome As String = ""
    Private _TipoIDUtilizadorProgramaPKUtilizador As Int32 = 0
    Private _TipoIDUtilizadorProgramaPKPessoal As Int32 = 0
    Private _LogUtilizadorIP As String = ""

    Private PBar As TaskBarEx.FrmProgressBar
    Dim sImpressao As New InovarServices.Pessoal.ImpressoesService

#End Region

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        ' Base-type users only get a message and never see the dialog.
        If UserHelper.TipoUtilizadorProgramaInovar_Base Then
            Utils.MostraMessageBox("Impressões", "RGPD - Dados Pessoais")
        Else

            Dim CurrentIDFuncionario As Int32 = ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVencIRS

            ' Uses the monthly IRS year unless the annual IRS menu is active; PreparaValores makes
            ' the same choice again for the run.
            Dim AnoCivil As Integer = ReportingHelper.Reporting_IRSMensal_AnoCivil
            If ReportingHelper.Reporting_Menu_IRSAnual Then
                AnoCivil = ReportingHelper.Reporting_IRSAnual_AnoCivil
            End If

            Dim ListaDeFuncionarios As New EscolherFuncionariosIRS
            ListaDeFuncionarios.idFuncionario = CurrentIDFuncionario
            ' The dialog raises PodeImprimirIRS with the selected keys and print options, and
            ' PreparaValores starts the actual run.
            AddHandler ListaDeFuncionarios.PodeImprimirIRS, AddressOf PreparaValores
            Call ListaDeFuncionarios.PopulateForm(AnoCivil, False)
            ListaDeFuncionarios.ShowDialog()

        End If

    End Sub

    Private Sub PreparaValores(L As List(Of Integer), ImpWord As Boolean, DividirA3A4 As Boolean, ImpRetencaoMensal As Boolean)

        _IDDaEscola = UserHelper.IDDaEscola
        If ReportingHelper.Reporting_Menu_IRSAnual Then
            _Ano = ReportingHelper.Reporting_IRSAnual_AnoCivil
        Else
            _Ano = ReportingHelper.Reporting_IRSMensal_AnoCivil
        End If

        ' If the selected reporting year is 0, the program's civil year is used.
        If _Ano = 0 Then
            _Ano = UserHelper.AnoCivilPrograma
        End If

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

        _LogIP = UserHelper.LogIPAdress
        _TipoUtilizadorProgramaNome = UserHelper.TipoUtilizadorProgramaNome
        _TipoIDUtilizadorProgramaPKUtilizador = UserHelper.TipoIDUtilizadorProgramaPKUtilizador
        _TipoIDUtilizadorProgramaPKPessoal = UserHelper.TipoIDUtilizadorProgramaPKPessoal
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP

        ' A new list and a cleared error for each run, so streams or errors from an earlier run
        ' are not shown again.
        _ListaPDF = New List(Of Stream)
        _ErroBarraProgresso = ""
        AbreProgress()

    End Sub

    Private Sub SaveRGPD(LFKPessoal As List(Of Int32))

        ' These are the data categories recorded as consulted in the RGPD log.
        Dim ListaDadosSensiveis = {"Nome", "NIF", "Morada"}.ToList
        Dim IPLog As String = _LogIP
        Dim ListaRGPDLogEntidades As List(Of MembershipRolesProfiles.RGPD.RGPD_LOG_Entidade) = RGPD_Helper.GetEntidadeConsultada(LFKPessoal)
        Dim ListaRGPD_LOG As New List(Of MembershipRolesProfiles.RGPD.RGPD_Log)
        Dim tituloMapa As String = Me.NomeReduzidoRelatorio & "-" & Me.NomeExtensoRelatorio
        ListaRGPD_LOG.Add(RGPD_Helper.BuildLog(IPLog, tituloMapa, ListaRGPDLogEntidades, ListaDadosSensiveis, Me._TipoUtilizadorProgramaNome, Me._TipoIDUtilizadorProgramaPKUtilizador, Me._TipoIDUtilizadorProgramaPKPessoal))

        If ListaRGPD_LOG.Any Then
            InovarServices.RGPD_Helper.SaveRGPDLogsAsParallel(ListaRGPD_LOG)
        End If

    End Sub

    Private Sub AbreProgress()
        ' The progress window key joins the report code with the user's IP.
        PBar = New FrmProgressBar("PRINT_PE031B" & _LogUtilizadorIP, True)
        PBar.SetTitle("PE031B")
        ' The completion callback is registered before RunTask, so MostraResultados runs when
        ' GeraMapa finishes.
        PBar.Terminou(AddressOf MostraResultados)
        Try
            PBar.RunTask(AddressOf GeraMapa)
        Catch ex As Exception
            ' Errors raised while starting the task are stored and reported by MostraResultados
            ' rather than shown here.
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    Private Sub GeraMapa()
        Try

            If _Ano = 0 Then
                _Ano = UserHelper.AnoCivilPrograma
            End If

            Dim Mapa As Dictionary(Of String, List(Of DataTable)) = New Dictionary(Of String, List(Of DataTable))
            ' The log covers every selected key and is written before any data is fetched.
            SaveRGPD(_ListaPKPessoal)
            Mapa = sImpressao.ImprimirMapa031(_IDDaEscola, _Ano, _ListaPKPessoal)

            If PBar IsNot Nothing Then
                ' The range is 1 to count+1 and WR is reported before it is incremented. With 3
                ' keys, for example, the bar shows 1, 2 and 3 out of 1..4.
                PBar.SetMinMaxProgressBar(1, Mapa.Keys.Count + 1)
            End If
            Dim WR As Integer = 1

            For Each ECM As String In Mapa.Keys

                Dim Imp As Stream = Nothing
                ' Each key is '#'-separated, and parts 1 to 3 hold name, NIF and address. A key
                ' with fewer than four parts throws here, which ends the loop through the Catch
                ' below.
                Dim TaList As String() = Split(ECM, "#")
                Dim Nome As String = TaList(1)
                Dim NIF As String = TaList(2)
                Dim Mor As String = TaList(3)

                If PBar IsNot Nothing Then
                    PBar.ReportProgress(WR, "", NIF & " - " & Nome & " (" & WR & " de " & Mapa.Keys.Count & ")")
                End If

                WR = WR + 1

                ' Only the first DataTable of each entry feeds the report.
                Imp = ImprimeP031(_Ano, Nome, NIF, Mor, Mapa(ECM).Item(0))
                If Imp IsNot Nothing Then
                    _ListaPDF.Add(Imp)
                End If

            Next

        Catch ex As Exception
            ' Any failure stops the remaining staff members. Because the error is now set,
            ' MostraResultados shows it and sends none of the streams already made.
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    Private Sub MostraResultados()

        ' An error takes priority over any files produced.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            If _ListaPDF.Count > 0 Then
                If _ImpWord Then
                    ' A single Word document is sent as is, and several are zipped with .doc
                    ' entries; PDFs are always merged into one file.
                    If _ListaPDF.Count = 1 Then
                        Me.SendFile(_ListaPDF(0), "IRSRetencaoNaFonte.doc", DownloadContentType.Word)
                    Else
                        Me.SendFile(InovarServices.Zip.CompressStreamsToByteArray(_ListaPDF, ".doc"), "IRSRetencaoNaFonte.zip", DownloadContentType.Word)
                    End If
                Else
                    Me.SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), "IRSRetencaoNaFonte.pdf", DownloadContentType.Pdf)
                End If
            Else
                ' Reached when the run ended without an error but produced no streams.
                Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
            End If
        End If


    End Sub

    Private Function ImprimeP031(Ano As Integer, Nome As String, NIF As String, Morada As String, DTAno As DataTable) As Stream

        Dim MemStream As System.IO.Stream = Nothing

        Using rpt As New PE031_IRS_RetencaoNaFonte_TaxaSuplementar

            ' Subreport 0 is the header with the logos and the school's print name; subreport 1
            ' further down is the footer.
            rpt.Subreports(0).Database.Tables(0).SetDataSource(_Logotipos)
            ' Crystal formula text values are written as single-quoted literals; text passes
            ' through Utils.FazTexto before it is quoted.
            rpt.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_NomeImpressaoEscola) & "'"
            rpt.Database.Tables(0).SetDataSource(DTAno)

            rpt.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"

            rpt.DataDefinition.FormulaFields("NIF_EntidadePagadora").Text = "'" & _NIFEscola & "'"
            rpt.DataDefinition.FormulaFields("Nome_EntidadePagadora").Text = "'" & Utils.FazTexto(_NomeEscola) & "'"
            ' Line breaks in the address become spaces so the literal stays on one line, and the
            ' postal code is appended after " - ".
            rpt.DataDefinition.FormulaFields("MoradaEntidadePagadora").Text = "'" & Utils.FazTexto(Replace(_MoradaEscola, vbCrLf, " ")) & " - " & Utils.FazTexto(_CodPostalEscola) & "'"

            rpt.DataDefinition.FormulaFields("NIF_TitularRendimentos").Text = "'" & NIF & "'"
            rpt.DataDefinition.FormulaFields("Nome_TitularRendimentos").Text = "'" & Utils.FazTexto(Nome) & "'"
            rpt.DataDefinition.FormulaFields("MoradaTitularRendimentos").Text = "'" & Utils.FazTexto(Replace(Morada, vbCrLf, " ")) & "'"

            'rodape
            rpt.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE031b'"
            rpt.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_MoradaEscola) & " - " & Utils.FazTexto(_CodPostalEscola) & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(_TelefoneEscola) & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(_FaxEscola) & "'"
            rpt.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(_EmailEscola) & "'"

            ' The export format follows the Word option from the dialog, which MostraResultados
            ' also uses to decide how the streams are packaged.
            If _ImpWord Then
                MemStream = rpt.ExportToStream(CrystalDecisions.Shared.ExportFormatType.WordForWindows)
            Else
                MemStream = rpt.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
            End If

        End Using

        ' The exported stream is returned after the Using block has disposed the report object.
        Return MemStream

    End Function

End Class
