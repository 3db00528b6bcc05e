' Lets a user pick staff members and builds, for each one, a biographical register report,
' exported as Word, Excel or PDF and sent as a download. A click or Print opens a selection dialog
' whose PodeImprimir event calls GeraMapa. GeraMapa copies session values into fields and runs
' ImprimirMapa under a progress bar. ImprimirMapa writes one RGPD consultation log, then fetches
' data and calls GeraRelatorio once per person, which appends an exported stream to _ListaR. When
' the task ends, MostraImpressao shows any stored error or sends one file, a zip or a merged PDF.
Option Strict Off
Option Explicit On
Imports System.IO
Imports InovarMais.Core.Shared
Imports System.Collections.Generic
Imports Pessoal.Utils
Imports MembershipRolesProfiles
Imports Gizmox.WebGUI.Forms

Partial Public Class PE094
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

#Region "Declarações"
    ''' <summary>
    ''' Word takes priority over Excel in both GeraRelatorio and MostraImpressao; when both flags
    ''' are False the output is PDF.
    ''' </summary>
    Private _ImpWord As Boolean = False
    Private _ImpExcel As Boolean = False
    ''' <summary>
    ''' An empty or blank value means no error. Either catch block fills it, and MostraImpressao
    ''' then shows only the error popup.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    Private PBar As TaskBarEx.FrmProgressBar
    Private _LogUtilizadorIP As String = ""
    ''' <summary>
    ''' Holds one exported stream per selected person, in the dictionary's key order. It is cleared
    ''' at the start of each run.
    ''' </summary>
    Private _ListaR As New List(Of System.IO.Stream)
    ''' <summary>
    ''' Maps a staff key to the display name shown in the progress text; ImprimirMapa iterates these
    ''' keys.
    ''' </summary>
    Private _DictPessoal As New Dictionary(Of Integer, String)
    Private _AnoCivilPrograma As Integer = 0
    Private _EscolaEscolaContinente As Boolean = True
    Private _AnoLectivoTexto As String = ""
    Private _TipoUtilizadorProgramaNome As String = ""
    Private _TipoIDUtilizadorProgramaPKUtilizador As Integer = 0
    Private _TipoIDUtilizadorProgramaPKPessoal As Integer = 0
    Private _LogotiposRelatoriosDataTable As New DataTable
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _LogIPAdress As String = ""
#End Region

    ''' <summary>
    ''' The tooltip text acts as the long report name; SaveRGPD joins it to the button text as
    ''' "short-long".
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text
        End Get
    End Property

    ''' <summary>
    ''' Always True, so the report is treated as one that exposes personal data.
    ''' </summary>
    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return True
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Print goes through the same click path, including the user-type check.
        cmdReport.PerformClick()
    End Sub


    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click
        ' Users of the base program type only get a message and no report is produced.
        If UserHelper.TipoUtilizadorProgramaInovar_Base Then
            MostraMessageBox("Impressões", "RGPD - Dados Pessoais")
        Else
            Dim frm As New EscolherFuncionarios With {
                        .listaPKsPessoal = New List(Of Integer),
                        .idFuncionario = ReportingHelper.Reporting_PK_Pessoal_ListaPessoal,
                        .impressaoListaAntiguidade = False, .impressaoRetencaoFonte = False
                        }
            ' The dialog raises PodeImprimir with the chosen people and the format flags, which
            ' starts generation.
            AddHandler frm.PodeImprimir, AddressOf GeraMapa
            frm.PopulateForm(True, True, True)
            frm.ShowDialog()
        End If

    End Sub

    Private Sub GeraMapa(ByVal ListaPKPessoal As Dictionary(Of Integer, String), ByVal ImpWord As Boolean, ByVal ImpExcel As Boolean)
        _ImpWord = ImpWord
        _ImpExcel = ImpExcel
        _DictPessoal = ListaPKPessoal
        ' ImprimirMapa, SaveRGPD and GeraRelatorio read only these copies, never UserHelper
        ' directly.
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        _AnoCivilPrograma = UserHelper.AnoCivilPrograma
        _EscolaEscolaContinente = UserHelper.EscolaEscolaContinente
        _AnoLectivoTexto = UserHelper.AnoLectivoTexto
        _TipoUtilizadorProgramaNome = UserHelper.TipoUtilizadorProgramaNome
        _TipoIDUtilizadorProgramaPKUtilizador = UserHelper.TipoIDUtilizadorProgramaPKUtilizador
        _TipoIDUtilizadorProgramaPKPessoal = UserHelper.TipoIDUtilizadorProgramaPKPessoal
        _LogotiposRelatoriosDataTable = UserHelper.LogotiposRelatoriosDataTable
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _LogIPAdress = UserHelper.LogIPAdress

        ' Without this reset, streams or an error from a previous run would be delivered again.
        _ListaR.Clear()
        _ErroBarraProgresso = ""

        PBar = New TaskBarEx.FrmProgressBar("PE094_" & _LogUtilizadorIP, True)
        PBar.SetTitle("Registo Biográfico")
        ' The completion callback is registered before the task starts, so MostraImpressao runs
        ' once the work ends.
        PBar.Terminou(Sub() MostraImpressao())
        Try
            PBar.RunTask(Sub() ImprimirMapa())
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub MostraImpressao()
        ' An error suppresses all output, even when some streams were already exported.
        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        ' With one person and Word, a single .doc is sent. With three people and Word, a zip of
        ' three .doc entries is sent. In PDF mode every stream is merged into one file whatever
        ' the count.
        If _ListaR.Count > 0 Then

            If _ImpWord Then
                If _ListaR.Count = 1 Then
                    Me.SendFile(_ListaR(0), "RegistoBiografico.doc", DownloadContentType.Word)
                Else
                    Me.SendFile(InovarServices.Zip.CompressStreamsToByteArray(_ListaR, ".doc"), "RegistoBiografico.zip", DownloadContentType.Word)
                End If
            ElseIf _ImpExcel Then
                If _ListaR.Count = 1 Then
                    Me.SendFile(_ListaR(0), "RegistoBiografico.xls", DownloadContentType.Excel)
                Else
                    Me.SendFile(InovarServices.Zip.CompressStreamsToByteArray(_ListaR, ".xls"), "RegistoBiografico.zip", DownloadContentType.Excel)
                End If
            Else
                Me.SendFile(JuntarVariosPDFsNumSo(Me, _ListaR), "RegistoBiografico.pdf", DownloadContentType.Pdf)
            End If
        Else
            Me.Cursor = Cursors.Default
            MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ImprimirMapa()

        Dim SVC As New InovarServices.Pessoal.ImpressoesService

        Me.Cursor = Cursors.WaitCursor

        Try
            If PBar IsNot Nothing Then
                ' The range is the people count plus one. For 3 people it runs from 1 to 4, while
                ' cont reports 1, 2 and 3.
                PBar.SetMinMaxProgressBar(1, _DictPessoal.Count + 1)
            End If

            Dim cont As Integer = 1

            Dim ListaDocentes As List(Of Integer) = _DictPessoal.Keys.ToList()

            ' The log is written once for all selected people before any report is built. If it
            ' throws, the catch stops generation and no report is produced.
            SaveRGPD(ListaDocentes)

            For Each PKPessoal As Integer In _DictPessoal.Keys
                If PBar IsNot Nothing Then
                    PBar.ReportProgress(cont, "", "» " & _DictPessoal(PKPessoal) & " (" & cont & " de " & _DictPessoal.Count & ")")
                End If

                ' The service is called with a one-element list, so each person gets a separate
                ' report and stream. An exception here ends the loop and leaves only the error to
                ' show.
                Dim LDT As List(Of DataTable) = SVC.PrintMapa094({PKPessoal}.ToList(), _AnoCivilPrograma, _EscolaEscolaContinente)
                GeraRelatorio(LDT, _AnoLectivoTexto)

                cont += 1
            Next

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub SaveRGPD(ByVal LFKPessoal As List(Of Integer))
        ' These 13 column names are recorded in the RGPD log as the personal fields consulted.
        Dim listColumns As List(Of String) = {"Nome", "Data Nascimento", "Morada", "Doc. Identificação", "Código Postal", "Telefone", "Telemóvel", "Email"}.ToList()
        listColumns.AddRange({"Nº Contribuinte", "Nº CGA", "Nº ADSE", "Nº SS", "Nº Sindicato"}.ToList())

        Dim auxComputadorIP As String = _LogIPAdress

        Dim rgpd_LogEntidades As List(Of MembershipRolesProfiles.RGPD.RGPD_LOG_Entidade) = RGPD_Helper.GetEntidadeConsultada(LFKPessoal)

        Dim LogList As New List(Of MembershipRolesProfiles.RGPD.RGPD_Log)
        Dim auxNomeExtenso As String = NomeReduzidoRelatorio + "-" + NomeExtensoRelatorio
        ' A single log entry covers every consulted person, built from the entities returned for
        ' the whole key list.
        LogList.Add(RGPD_Helper.BuildLog(auxComputadorIP, auxNomeExtenso, rgpd_LogEntidades, listColumns, _TipoUtilizadorProgramaNome, _TipoIDUtilizadorProgramaPKUtilizador, _TipoIDUtilizadorProgramaPKPessoal))

        If LogList.Any() Then
            InovarServices.RGPD_Helper.SaveRGPDLogsAsParallel(LogList)
        End If
    End Sub


    ''' <summary>
    ''' LDT must contain at least nine tables in the fixed order read below. A shorter list throws,
    ''' and ImprimirMapa records that as the run error.
    ''' </summary>
    Private Sub GeraRelatorio(ByVal LDT As List(Of DataTable), ByVal AnoLetivo As String)

        Using rel094 As New PE094_RegistoBiografico

            Dim DT096Dados As DataTable = LDT.Item(0)
            Dim DT096Esc As DataTable = LDT.Item(1)
            Dim DT096EventosTecnicos As DataTable = LDT.Item(2)
            Dim DT096Faltas As DataTable = LDT.Item(3)
            Dim DT096Faltas1 As DataTable = LDT.Item(4)
            Dim DT096Licencas As DataTable = LDT.Item(5)
            Dim DT096TempoServico As DataTable = LDT.Item(6)
            Dim DT096Observ As DataTable = LDT.Item(7)
            Dim DT096Legenda As DataTable = LDT.Item(8)

            ' Subreport 0 receives the logos table. The school name is passed as a quoted string
            ' formula.
            rel094.Subreports(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
            'Nome Completo da Escola
            rel094.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(_EscolaNomeEscolaImpressao) & "'"
            'Dados
            rel094.Database.Tables(0).SetDataSource(DT096Dados)

            rel094.Subreports("Legenda.rpt").Database.Tables(0).SetDataSource(DT096Legenda)
            rel094.Subreports("RegBioActividades.rpt").Database.Tables(0).SetDataSource(DT096EventosTecnicos)
            rel094.Subreports("RegBioEscaloes.rpt").Database.Tables(0).SetDataSource(DT096Esc)
            rel094.Subreports("RegBioFaltas.rpt").Database.Tables(0).SetDataSource(DT096Faltas1)
            rel094.Subreports("RegBioFaltas1.rpt").Database.Tables(0).SetDataSource(DT096Faltas)
            rel094.Subreports("RegBioLicencas.rpt").Database.Tables(0).SetDataSource(DT096Licencas)
            rel094.Subreports("RegBioObserv1.rpt").Database.Tables(0).SetDataSource(DT096Observ)
            rel094.Subreports("RegBioTempoServico.rpt").Database.Tables(0).SetDataSource(DT096TempoServico)

            'Licenças
            Dim Licenca1 As String = ""
            Dim Licenca2 As String = ""

            ' Both licence texts come from the first row only and stay empty when the table has no
            ' rows.
            If DT096Licencas.Rows.Count <> 0 Then
                Licenca1 = DT096Licencas.Rows(0).Item("Lic6Texto")
                Licenca2 = DT096Licencas.Rows(0).Item("Lic7Texto")

            End If

            ' The data table must have at least one row. Under Option Strict Off the Docente value
            ' converts implicitly to Boolean and is passed as the formula text "True" or "False".
            Dim isDocente As Boolean = DT096Dados.Rows(0)("Docente")

            rel094.Subreports("RegBioTempoServico.rpt").DataDefinition.FormulaFields("Docente").Text = isDocente & ""

            rel094.Subreports("RegBioLicencas.rpt").DataDefinition.FormulaFields("Licenca1").Text = "'" & Licenca1 & "'"
            rel094.Subreports("RegBioLicencas.rpt").DataDefinition.FormulaFields("Licenca2").Text = "'" & Licenca2 & "'"

            'Totais Tempo Serviço
            Dim Tot1 As Integer = 0
            Dim Tot2 As Integer = 0
            Dim Tot5 As Integer = 0
            Dim Tot6 As Integer = 0
            Dim Tot7 As Integer = 0

            If DT096TempoServico.Rows.Count <> 0 Then

                ' Each total sums one column over the rows where that column is non-zero. Select
                ' also leaves out rows whose value is null, so CInt never receives one. Example:
                ' Antig values 120, 0 and 30 give Tot1 = 150.
                Dim LDR1 As DataRow() = DT096TempoServico.Select("Antig <> 0")
                Tot1 = LDR1.Sum(Function(x) CInt(x.Item("Antig")))

                Dim LDR2 As DataRow() = DT096TempoServico.Select("Aposent <> 0")
                Tot2 = LDR2.Sum(Function(x) CInt(x.Item("Aposent")))

                Dim LDR3 As DataRow() = DT096TempoServico.Select("Prog <> 0")
                Tot5 = LDR3.Sum(Function(x) CInt(x.Item("Prog")))

                Dim LDR4 As DataRow() = DT096TempoServico.Select("ConcAntes <> 0")
                Tot6 = LDR4.Sum(Function(x) CInt(x.Item("ConcAntes")))

                Dim LDR5 As DataRow() = DT096TempoServico.Select("ConcDepois <> 0")
                Tot7 = LDR5.Sum(Function(x) CInt(x.Item("ConcDepois")))

            End If

            ' Only non-teachers get this column title. For teachers the report keeps its own
            ' default.
            If isDocente = False Then
                rel094.Subreports("RegBioTempoServico.rpt").DataDefinition.FormulaFields("TituloConcursoAntes").Text = "'Concurso'"
            End If

            ' Totals are written as bare numeric formula text, for example "150", with no quotes.
            rel094.Subreports("RegBioTempoServico.rpt").DataDefinition.FormulaFields("Tot1").Text = Tot1 & ""
            rel094.Subreports("RegBioTempoServico.rpt").DataDefinition.FormulaFields("Tot2").Text = Tot2 & ""
            rel094.Subreports("RegBioTempoServico.rpt").DataDefinition.FormulaFields("Tot5").Text = Tot5 & ""
            rel094.Subreports("RegBioTempoServico.rpt").DataDefinition.FormulaFields("Tot6").Text = Tot6 & ""
            rel094.Subreports("RegBioTempoServico.rpt").DataDefinition.FormulaFields("Tot7").Text = Tot7 & ""

            ' The same Word, then Excel, then PDF priority as MostraImpressao applies. The report
            ' object is disposed at the end of Using, while its exported stream stays in _ListaR.
            If _ImpWord Then
                _ListaR.Add(rel094.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.WordForWindows))
            ElseIf _ImpExcel Then
                _ListaR.Add(rel094.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.Excel))
            Else
                _ListaR.Add(rel094.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat))
            End If

        End Using

    End Sub

End Class
